' Holds one settings row as an editable business object, with three sets of fields: the current
' values in the plain m_ fields, an undo snapshot in the m_Old fields, and the last accepted
' values in the m_Org fields. LoadDataFromDto writes each column through its property setter and
' then, by default, calls AcceptChanges so the accepted copy matches what was loaded. GetDto
' carries the current values back out, flagged as inserted or changed. BeginEdit and CancelEdit
' use the Old snapshot to roll edits back. Validate encrypts Value_TX when Encrypt_YN is "Y" and
' the text differs from the accepted copy.
Imports GalriVik
Imports PosCommon

''' <summary>
''' This is auto-generated business class for V_Setting table.  
''' </summary>
Public Class V_Setting
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Carried unchanged between this object and its dto: read in by LoadDataFromDto, written out
    ''' by GetDto, and replaced with a fresh Guid on a clone.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The dto most recently loaded or built; GetDto replaces it with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_Setting
    Private m_Setting_ID As Decimal?
    Private m_Ref_Setting_CD As String
    Private m_Value_TX As String
    Private m_Store_ID As Decimal?
    Private m_User_ID As Decimal?
    Private m_Creat_DT As Date?
    Private m_creat_by As String
    Private m_MOD_DT As Date?
    Private m_mod_by As String
    Private m_Activ_YN As String
    Private m_Encrypt_YN As String
    Private m_Value_BL As Byte()
    Private m_Setting_Group_CD As String
    Private m_Ref_Settings_Type_CD As String
    Private m_Default_Value_TX As String
    Private m_Acceptable_Values_TX As String
    Private m_Explanation_TX As String

    ''' <summary>
    ''' Undo snapshot taken by BeginEdit and written back by CancelEdit; these fields stay Nothing
    ''' until the first BeginEdit.
    ''' </summary>
    Private m_OldSetting_ID As Decimal?
    Private m_OldRef_Setting_CD As String
    Private m_OldValue_TX As String
    Private m_OldStore_ID As Decimal?
    Private m_OldUser_ID As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_Oldcreat_by As String
    Private m_OldMOD_DT As Date?
    Private m_Oldmod_by As String
    Private m_OldActiv_YN As String
    Private m_OldEncrypt_YN As String
    Private m_OldValue_BL As Byte()
    Private m_OldSetting_Group_CD As String
    Private m_OldRef_Settings_Type_CD As String
    Private m_OldDefault_Value_TX As String
    Private m_OldAcceptable_Values_TX As String
    Private m_OldExplanation_TX As String

    ''' <summary>
    ''' Accepted values set by AcceptChanges and exposed through the Original properties; Validate
    ''' compares Value_TX against this copy to decide whether to encrypt.
    ''' </summary>
    Private m_OrgSetting_ID As Decimal?
    Private m_OrgRef_Setting_CD As String
    Private m_OrgValue_TX As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgUser_ID As Decimal?
    Private m_OrgCreat_DT As Date?
    Private m_Orgcreat_by As String
    Private m_OrgMOD_DT As Date?
    Private m_Orgmod_by As String
    Private m_OrgActiv_YN As String
    Private m_OrgEncrypt_YN As String
    Private m_OrgValue_BL As Byte()
    Private m_OrgSetting_Group_CD As String
    Private m_OrgRef_Settings_Type_CD As String
    Private m_OrgDefault_Value_TX As String
    Private m_OrgAcceptable_Values_TX As String
    Private m_OrgExplanation_TX As String
    ''' <summary>
    ''' Friend so collection code in the same assembly can set it directly; CancelEdit uses it to
    ''' drop a new, cancelled object from its list.
    ''' </summary>
    Friend m_ParentList As V_SettingCollection

    ''' <summary>
    ''' Runs the base checks first, then acts only when the property name is Encrypt_YN or Value_TX,
    ''' so toggling either one can trigger encryption of the current text.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        MyBase.Validate(prop)

        If prop = "Encrypt_YN" Or
           prop = "Value_TX" Then
            ' All three conditions must hold: encryption is on, the text differs from the accepted
            ' copy, and the text is not empty. A value just loaded and accepted is therefore never
            ' encrypted again. For example, with the original "abc" and the current "abc", nothing
            ' happens.
            If Encrypt_YN = "Y" And
                Not OriginalValue_TX = Value_TX And
                Not String.IsNullOrEmpty(Value_TX) Then

                ' The trial decryption acts as a test. If DecryptData returns without throwing,
                ' the text is taken as already encrypted and left alone. Only when it throws is
                ' the text treated as plain and encrypted.
                Dim ds = New DataSecurity
                Try
                    ds.DecryptData(Value_TX)
                Catch ex As System.Exception
                    Dim kk = Value_TX
                    ' Writes the field rather than the property, so the encrypted text replaces
                    ' the plain text without raising NotifyPropertyChanged for Value_TX.
                    m_Value_TX = ds.EncryptData(kk)
                    Exit Sub
                End Try

            End If

        End If
    End Sub

    ''' <summary>
    ''' Goes through the setters after the base defaults, so Activ_YN and Encrypt_YN raise change
    ''' notifications only if they differ from what they held before.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        MyBase.LoadDefaults()
        Activ_YN = "Y"

        Encrypt_YN = "N"

    End Sub


    ''' <summary>
    ''' A new object gets its base setup from LoadNew; the field-by-field constructor below does not
    ''' call it.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, with no setter logic and no notifications. The Org fields stay
    ''' Nothing until AcceptChanges runs, so until then the Original properties return Nothing and
    ''' Validate sees any non-empty Value_TX as changed.
    ''' </summary>
    Public Sub New(ByVal nSetting_ID As Decimal?, ByVal nRef_Setting_CD As String, ByVal nValue_TX As String, ByVal nStore_ID As Decimal?, ByVal nUser_ID As Decimal?, ByVal nCreat_DT As Date?, ByVal ncreat_by As String, ByVal nMOD_DT As Date?, ByVal nmod_by As String, ByVal nActiv_YN As String, ByVal nEncrypt_YN As String, ByVal nValue_BL As Byte(), ByVal nSetting_Group_CD As String, ByVal nRef_Settings_Type_CD As String, ByVal nDefault_Value_TX As String, ByVal nAcceptable_Values_TX As String, ByVal nExplanation_TX As String)
        m_Setting_ID = nSetting_ID
        m_Ref_Setting_CD = nRef_Setting_CD
        m_Value_TX = nValue_TX
        m_Store_ID = nStore_ID
        m_User_ID = nUser_ID
        m_Creat_DT = nCreat_DT
        m_creat_by = ncreat_by
        m_MOD_DT = nMOD_DT
        m_mod_by = nmod_by
        m_Activ_YN = nActiv_YN
        m_Encrypt_YN = nEncrypt_YN
        m_Value_BL = nValue_BL
        m_Setting_Group_CD = nSetting_Group_CD
        m_Ref_Settings_Type_CD = nRef_Settings_Type_CD
        m_Default_Value_TX = nDefault_Value_TX
        m_Acceptable_Values_TX = nAcceptable_Values_TX
        m_Explanation_TX = nExplanation_TX
    End Sub

    Public Property ParentList() As V_SettingCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_SettingCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org fields before the base call. After this, the
    ''' Original properties match the current values and Validate will not re-encrypt an unchanged
    ''' Value_TX.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgSetting_ID = m_Setting_ID
        m_OrgRef_Setting_CD = m_Ref_Setting_CD
        m_OrgValue_TX = m_Value_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgUser_ID = m_User_ID
        m_OrgCreat_DT = m_Creat_DT
        m_Orgcreat_by = m_creat_by
        m_OrgMOD_DT = m_MOD_DT
        m_Orgmod_by = m_mod_by
        m_OrgActiv_YN = m_Activ_YN
        m_OrgEncrypt_YN = m_Encrypt_YN
        m_OrgValue_BL = m_Value_BL
        m_OrgSetting_Group_CD = m_Setting_Group_CD
        m_OrgRef_Settings_Type_CD = m_Ref_Settings_Type_CD
        m_OrgDefault_Value_TX = m_Default_Value_TX
        m_OrgAcceptable_Values_TX = m_Acceptable_Values_TX
        m_OrgExplanation_TX = m_Explanation_TX

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot only when no edit is open. A second BeginEdit keeps the first snapshot,
    ''' so CancelEdit rolls back to the state before the outermost edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldSetting_ID = m_Setting_ID
            m_OldRef_Setting_CD = m_Ref_Setting_CD
            m_OldValue_TX = m_Value_TX
            m_OldStore_ID = m_Store_ID
            m_OldUser_ID = m_User_ID
            m_OldCreat_DT = m_Creat_DT
            m_Oldcreat_by = m_creat_by
            m_OldMOD_DT = m_MOD_DT
            m_Oldmod_by = m_mod_by
            m_OldActiv_YN = m_Activ_YN
            m_OldEncrypt_YN = m_Encrypt_YN
            m_OldValue_BL = m_Value_BL
            m_OldSetting_Group_CD = m_Setting_Group_CD
            m_OldRef_Settings_Type_CD = m_Ref_Settings_Type_CD
            m_OldDefault_Value_TX = m_Default_Value_TX
            m_OldAcceptable_Values_TX = m_Acceptable_Values_TX
            m_OldExplanation_TX = m_Explanation_TX

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot by writing fields directly, so no change notifications are raised.
    ''' Restoring happens only when an edit is open, but the removal below runs regardless.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Setting_ID = m_OldSetting_ID
            m_Ref_Setting_CD = m_OldRef_Setting_CD
            m_Value_TX = m_OldValue_TX
            m_Store_ID = m_OldStore_ID
            m_User_ID = m_OldUser_ID
            m_Creat_DT = m_OldCreat_DT
            m_creat_by = m_Oldcreat_by
            m_MOD_DT = m_OldMOD_DT
            m_mod_by = m_Oldmod_by
            m_Activ_YN = m_OldActiv_YN
            m_Encrypt_YN = m_OldEncrypt_YN
            m_Value_BL = m_OldValue_BL
            m_Setting_Group_CD = m_OldSetting_Group_CD
            m_Ref_Settings_Type_CD = m_OldRef_Settings_Type_CD
            m_Default_Value_TX = m_OldDefault_Value_TX
            m_Acceptable_Values_TX = m_OldAcceptable_Values_TX
            m_Explanation_TX = m_OldExplanation_TX

        End If
        ' A new object that belongs to a list is taken out of it on cancel, even when no edit was
        ' open.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub


    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' Both getter branches return the field unchanged; a null field yields Nothing.
    ''' </summary>
    Public Property Setting_ID() As Decimal?
        Get
            If m_Setting_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Setting_ID, Decimal?)
            End If

        End Get
        Set(ByVal value As Decimal?)
            ' The setter stores and notifies in three cases only: null to a value, a value to
            ' null, or two values that differ. Decimal equality ignores scale, so setting 1.00
            ' over a stored 1.0 counts as equal: the field keeps 1.0 and nothing is raised.
            If Not value Is Nothing And m_Setting_ID Is Nothing Then
                m_Setting_ID = value
                NotifyPropertyChanged("Setting_ID")
            ElseIf m_Setting_ID IsNot Nothing And value Is Nothing Then
                m_Setting_ID = value
                NotifyPropertyChanged("Setting_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Setting_ID Is Nothing AndAlso Not value.Equals(m_Setting_ID) Then
                m_Setting_ID = value
                NotifyPropertyChanged("Setting_ID")
            End If
        End Set
    End Property

    Public Property Ref_Setting_CD() As String
        Get
            Return m_Ref_Setting_CD
        End Get
        Set(ByVal value As String)
            ' Nothing and "" both count as empty here, and a change between them is ignored. For
            ' example, with the field holding "" and the value Nothing, no branch matches, so the
            ' field stays "" and no notification is raised. Non-empty values are compared with
            ' ordinal, case-sensitive String.Equals.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Setting_CD) Then
                m_Ref_Setting_CD = value
                NotifyPropertyChanged("Ref_Setting_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Setting_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Setting_CD = value
                NotifyPropertyChanged("Ref_Setting_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Setting_CD) AndAlso Not value.Equals(m_Ref_Setting_CD) Then
                m_Ref_Setting_CD = value
                NotifyPropertyChanged("Ref_Setting_CD")
            End If
        End Set
    End Property

    Public Property Value_TX() As String
        Get
            Return m_Value_TX
        End Get
        Set(ByVal value As String)
            ' Uses the same empty-versus-non-empty rules as Ref_Setting_CD. Each stored change
            ' raises NotifyPropertyChanged("Value_TX") with the name Validate checks for
            ' encryption.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Value_TX) Then
                m_Value_TX = value
                NotifyPropertyChanged("Value_TX")
            ElseIf Not String.IsNullOrEmpty(m_Value_TX) And String.IsNullOrEmpty(value) Then
                m_Value_TX = value
                NotifyPropertyChanged("Value_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Value_TX) AndAlso Not value.Equals(m_Value_TX) Then
                m_Value_TX = value
                NotifyPropertyChanged("Value_TX")
            End If
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Store_ID, Decimal?)
            End If

        End Get
        Set(ByVal value As Decimal?)
            ' Null and value transitions and numeric comparison work as for Setting_ID.
            If Not value Is Nothing And m_Store_ID Is Nothing Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID IsNot Nothing And value Is Nothing Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Store_ID Is Nothing AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property User_ID() As Decimal?
        Get
            If m_User_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_User_ID, Decimal?)
            End If

        End Get
        Set(ByVal value As Decimal?)
            ' Works like Store_ID. A nullable value that is equal, including a decimal with a
            ' different scale, leaves the field and notifications untouched.
            If Not value Is Nothing And m_User_ID Is Nothing Then
                m_User_ID = value
                NotifyPropertyChanged("User_ID")
            ElseIf m_User_ID IsNot Nothing And value Is Nothing Then
                m_User_ID = value
                NotifyPropertyChanged("User_ID")
            ElseIf Not value Is Nothing AndAlso Not m_User_ID Is Nothing AndAlso Not value.Equals(m_User_ID) Then
                m_User_ID = value
                NotifyPropertyChanged("User_ID")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Creat_DT, Date?)
            End If

        End Get
        Set(ByVal value As Date?)
            ' Date? comparison uses DateTime equality, which compares ticks, so only a different
            ' instant counts as a change.
            If Not value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not value Is Nothing AndAlso Not m_Creat_DT Is Nothing AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property creat_by() As String
        Get
            Return m_creat_by
        End Get
        Set(ByVal value As String)
            ' An empty string never replaces Nothing and Nothing never replaces an empty string;
            ' all other changes are stored and announced.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_creat_by) Then
                m_creat_by = value
                NotifyPropertyChanged("creat_by")
            ElseIf Not String.IsNullOrEmpty(m_creat_by) And String.IsNullOrEmpty(value) Then
                m_creat_by = value
                NotifyPropertyChanged("creat_by")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_creat_by) AndAlso Not value.Equals(m_creat_by) Then
                m_creat_by = value
                NotifyPropertyChanged("creat_by")
            End If
        End Set
    End Property

    Public Property MOD_DT() As Date?
        Get
            If m_MOD_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_MOD_DT, Date?)
            End If

        End Get
        Set(ByVal value As Date?)
            ' Follows the same three-case rule as Creat_DT.
            If Not value Is Nothing And m_MOD_DT Is Nothing Then
                m_MOD_DT = value
                NotifyPropertyChanged("MOD_DT")
            ElseIf m_MOD_DT IsNot Nothing And value Is Nothing Then
                m_MOD_DT = value
                NotifyPropertyChanged("MOD_DT")
            ElseIf Not value Is Nothing AndAlso Not m_MOD_DT Is Nothing AndAlso Not value.Equals(m_MOD_DT) Then
                m_MOD_DT = value
                NotifyPropertyChanged("MOD_DT")
            End If
        End Set
    End Property

    Public Property mod_by() As String
        Get
            Return m_mod_by
        End Get
        Set(ByVal value As String)
            ' Follows the same empty-versus-non-empty rules as the other string setters.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_mod_by) Then
                m_mod_by = value
                NotifyPropertyChanged("mod_by")
            ElseIf Not String.IsNullOrEmpty(m_mod_by) And String.IsNullOrEmpty(value) Then
                m_mod_by = value
                NotifyPropertyChanged("mod_by")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_mod_by) AndAlso Not value.Equals(m_mod_by) Then
                m_mod_by = value
                NotifyPropertyChanged("mod_by")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' LoadDefaults sets "Y" through this setter, so a later "Y" from a dto is equal and
            ' raises nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Encrypt_YN() As String
        Get
            Return m_Encrypt_YN
        End Get
        Set(ByVal value As String)
            ' Each stored change raises NotifyPropertyChanged("Encrypt_YN"), one of the two names
            ' Validate acts on.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Encrypt_YN) Then
                m_Encrypt_YN = value
                NotifyPropertyChanged("Encrypt_YN")
            ElseIf Not String.IsNullOrEmpty(m_Encrypt_YN) And String.IsNullOrEmpty(value) Then
                m_Encrypt_YN = value
                NotifyPropertyChanged("Encrypt_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Encrypt_YN) AndAlso Not value.Equals(m_Encrypt_YN) Then
                m_Encrypt_YN = value
                NotifyPropertyChanged("Encrypt_YN")
            End If
        End Set
    End Property

    Public Property Value_BL() As Byte()
        Get
            Return m_Value_BL
        End Get
        Set(ByVal value As Byte())
            ' Unlike the other setters, this one always stores and notifies, even when the same
            ' array or Nothing is set again.
            m_Value_BL = value
            NotifyPropertyChanged("Value_BL")
        End Set
    End Property


    Public Property Setting_Group_CD() As String
        Get
            Return m_Setting_Group_CD
        End Get
        Set(ByVal value As String)
            ' Follows the same empty-versus-non-empty rules as the other string setters.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Setting_Group_CD) Then
                m_Setting_Group_CD = value
                NotifyPropertyChanged("Setting_Group_CD")
            ElseIf Not String.IsNullOrEmpty(m_Setting_Group_CD) And String.IsNullOrEmpty(value) Then
                m_Setting_Group_CD = value
                NotifyPropertyChanged("Setting_Group_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Setting_Group_CD) AndAlso Not value.Equals(m_Setting_Group_CD) Then
                m_Setting_Group_CD = value
                NotifyPropertyChanged("Setting_Group_CD")
            End If
        End Set
    End Property

    Public Property Ref_Settings_Type_CD() As String
        Get
            Return m_Ref_Settings_Type_CD
        End Get
        Set(ByVal value As String)
            ' Follows the same empty-versus-non-empty rules as the other string setters.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Settings_Type_CD) Then
                m_Ref_Settings_Type_CD = value
                NotifyPropertyChanged("Ref_Settings_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Settings_Type_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Settings_Type_CD = value
                NotifyPropertyChanged("Ref_Settings_Type_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Settings_Type_CD) AndAlso Not value.Equals(m_Ref_Settings_Type_CD) Then
                m_Ref_Settings_Type_CD = value
                NotifyPropertyChanged("Ref_Settings_Type_CD")
            End If
        End Set
    End Property

    Public Property Default_Value_TX() As String
        Get
            Return m_Default_Value_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same empty-versus-non-empty rules as the other string setters.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_Value_TX) Then
                m_Default_Value_TX = value
                NotifyPropertyChanged("Default_Value_TX")
            ElseIf Not String.IsNullOrEmpty(m_Default_Value_TX) And String.IsNullOrEmpty(value) Then
                m_Default_Value_TX = value
                NotifyPropertyChanged("Default_Value_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_Value_TX) AndAlso Not value.Equals(m_Default_Value_TX) Then
                m_Default_Value_TX = value
                NotifyPropertyChanged("Default_Value_TX")
            End If
        End Set
    End Property

    Public Property Acceptable_Values_TX() As String
        Get
            Return m_Acceptable_Values_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same empty-versus-non-empty rules as the other string setters.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Acceptable_Values_TX) Then
                m_Acceptable_Values_TX = value
                NotifyPropertyChanged("Acceptable_Values_TX")
            ElseIf Not String.IsNullOrEmpty(m_Acceptable_Values_TX) And String.IsNullOrEmpty(value) Then
                m_Acceptable_Values_TX = value
                NotifyPropertyChanged("Acceptable_Values_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Acceptable_Values_TX) AndAlso Not value.Equals(m_Acceptable_Values_TX) Then
                m_Acceptable_Values_TX = value
                NotifyPropertyChanged("Acceptable_Values_TX")
            End If
        End Set
    End Property

    Public Property Explanation_TX() As String
        Get
            Return m_Explanation_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same empty-versus-non-empty rules as the other string setters.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Explanation_TX) Then
                m_Explanation_TX = value
                NotifyPropertyChanged("Explanation_TX")
            ElseIf Not String.IsNullOrEmpty(m_Explanation_TX) And String.IsNullOrEmpty(value) Then
                m_Explanation_TX = value
                NotifyPropertyChanged("Explanation_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Explanation_TX) AndAlso Not value.Equals(m_Explanation_TX) Then
                m_Explanation_TX = value
                NotifyPropertyChanged("Explanation_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Original properties return what AcceptChanges last copied, or Nothing if it has not run
    ''' since construction.
    ''' </summary>
    Public ReadOnly Property OriginalSetting_ID() As Decimal?
        Get
            Return CType(m_OrgSetting_ID, Decimal?)
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Setting_CD() As String
        Get
            Return m_OrgRef_Setting_CD
        End Get
    End Property

    ''' <summary>
    ''' Validate reads this to tell a newly typed value from the accepted one.
    ''' </summary>
    Public ReadOnly Property OriginalValue_TX() As String
        Get
            Return m_OrgValue_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return CType(m_OrgStore_ID, Decimal?)
        End Get
    End Property

    Public ReadOnly Property OriginalUser_ID() As Decimal?
        Get
            Return CType(m_OrgUser_ID, Decimal?)
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return CType(m_OrgCreat_DT, Date?)
        End Get
    End Property

    Public ReadOnly Property Originalcreat_by() As String
        Get
            Return m_Orgcreat_by
        End Get
    End Property

    Public ReadOnly Property OriginalMOD_DT() As Date?
        Get
            Return CType(m_OrgMOD_DT, Date?)
        End Get
    End Property

    Public ReadOnly Property Originalmod_by() As String
        Get
            Return m_Orgmod_by
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalEncrypt_YN() As String
        Get
            Return m_OrgEncrypt_YN
        End Get
    End Property

    ''' <summary>
    ''' Returns the same array reference held at AcceptChanges, not a copy, so changes made inside
    ''' that array also show here.
    ''' </summary>
    Public ReadOnly Property OriginalValue_BL() As Byte()
        Get
            Return m_OrgValue_BL
        End Get
    End Property

    Public ReadOnly Property OriginalSetting_Group_CD() As String
        Get
            Return m_OrgSetting_Group_CD
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Settings_Type_CD() As String
        Get
            Return m_OrgRef_Settings_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_Value_TX() As String
        Get
            Return m_OrgDefault_Value_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAcceptable_Values_TX() As String
        Get
            Return m_OrgAcceptable_Values_TX
        End Get
    End Property

    Public ReadOnly Property OriginalExplanation_TX() As String
        Get
            Return m_OrgExplanation_TX
        End Get
    End Property

    ''' <summary>
    ''' Exposes Setting_ID as the base class key, boxed as Object; it is Nothing while Setting_ID is
    ''' null.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Setting_ID
        End Get
    End Property


    ''' <summary>
    ''' Loads and then accepts, so the loaded values become the Original ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Setting)
        ' Default to accepting the changes
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Every column is written through its setter between StartDataLoad and EndDataLoad. Because
    ''' the setters skip equal values, columns that match the current values raise no notification.
    ''' An empty string from the dto does not overwrite a Nothing field, and the reverse also holds.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Setting, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto

        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        Setting_ID = dto.Setting_ID

        Ref_Setting_CD = dto.Ref_Setting_CD

        Value_TX = dto.Value_TX

        Store_ID = dto.Store_ID

        User_ID = dto.User_ID

        Creat_DT = dto.Creat_DT

        creat_by = dto.creat_by

        MOD_DT = dto.MOD_DT

        mod_by = dto.mod_by

        Activ_YN = dto.Activ_YN

        Encrypt_YN = dto.Encrypt_YN

        Value_BL = dto.Value_BL

        Setting_Group_CD = dto.Setting_Group_CD

        Ref_Settings_Type_CD = dto.Ref_Settings_Type_CD

        Default_Value_TX = dto.Default_Value_TX

        Acceptable_Values_TX = dto.Acceptable_Values_TX

        Explanation_TX = dto.Explanation_TX

        EndDataLoad()

        ' AcceptChanges runs after EndDataLoad, so the Org fields hold the loaded values. With
        ' Accept False, the Original properties keep their earlier values and Validate may treat
        ' the loaded Value_TX as new text.
        If Accept Then AcceptChanges()

        ' Child dtos are loaded only after this object's own columns and accepted state are set.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a fresh dto on every call and stores it in m_Dto before filling it.
    ''' </summary>
    Public Function GetDto() As dtoV_Setting
        m_Dto = New dtoV_Setting()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes precedence. An inserted object that also has changes is sent with
        ' IsInserted set and HasChanges left at the dto's default.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Setting_ID = Setting_ID
        m_Dto.Ref_Setting_CD = Ref_Setting_CD
        m_Dto.Value_TX = Value_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.User_ID = User_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.creat_by = creat_by
        m_Dto.MOD_DT = MOD_DT
        m_Dto.mod_by = mod_by
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Encrypt_YN = Encrypt_YN
        m_Dto.Value_BL = Value_BL
        m_Dto.Setting_Group_CD = Setting_Group_CD
        m_Dto.Ref_Settings_Type_CD = Ref_Settings_Type_CD
        m_Dto.Default_Value_TX = Default_Value_TX
        m_Dto.Acceptable_Values_TX = Acceptable_Values_TX
        m_Dto.Explanation_TX = Explanation_TX

        ' Child dtos are gathered only after m_Dto is replaced and filled.
        GetChildDtos()
        Return m_Dto
    End Function


    ''' <summary>
    ''' The clone gets a new DtoGUID, so it is not tied to this object's dto. Values are copied
    ''' through the setters onto an object set up by LoadNew. The Original and Old values,
    ''' ParentList and IsDeleted are not copied.
    ''' </summary>
    Public Function GetClone() As V_Setting
        Dim clone = New V_Setting

        clone.DtoGUID = System.Guid.NewGuid

        clone.Setting_ID = Setting_ID
        clone.Ref_Setting_CD = Ref_Setting_CD
        clone.Value_TX = Value_TX
        clone.Store_ID = Store_ID
        clone.User_ID = User_ID
        clone.Creat_DT = Creat_DT
        clone.creat_by = creat_by
        clone.MOD_DT = MOD_DT
        clone.mod_by = mod_by
        clone.Activ_YN = Activ_YN
        clone.Encrypt_YN = Encrypt_YN
        ' Arrays are reference types, so the clone shares the same Value_BL byte array as this
        ' object.
        clone.Value_BL = Value_BL
        clone.Setting_Group_CD = Setting_Group_CD
        clone.Ref_Settings_Type_CD = Ref_Settings_Type_CD
        clone.Default_Value_TX = Default_Value_TX
        clone.Acceptable_Values_TX = Acceptable_Values_TX
        clone.Explanation_TX = Explanation_TX

        Return clone
    End Function
End Class
