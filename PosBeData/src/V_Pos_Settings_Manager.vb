' Holds one settings record as an editable object with per-field change notification, two value
' snapshots and conversion to and from dtoV_Pos_Settings_Manager. BeginEdit stores an undo
' snapshot (the m_Old fields) that CancelEdit restores. AcceptChanges stores the accepted snapshot
' (the m_Org fields) that the Original properties expose and that Validate checks Value_Tx
' against. LoadDataFromDto fills the object through the property setters and then accepts by
' default, while GetDto and GetClone copy the current values out. When ENCRYPT_YN is "Y", Validate
' replaces a newly changed Value_Tx with its encrypted form unless DecryptData already accepts it.
Imports System.ServiceModel
Imports GalriVik
Imports PosCommon
''' <summary>
''' The state flags read below (m_Editing, m_NewObject, IsInserted, IsDeleted, HasChanges) and
''' NotifyPropertyChanged are not declared in this class, so they come from BaseBizDataObject.
''' </summary>
Public Class V_Pos_Settings_Manager
    Inherits GalriVik.BaseBizDataObject


#Region "Data Fields"
    ''' <summary>
    ''' Identity carried through DTO round trips: it is copied from the DTO on load, written back by
    ''' GetDto and replaced with a fresh Guid by GetClone.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last DTO loaded into or built from this object; each GetDto call replaces it with a new
    ''' instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_Pos_Settings_Manager
    ''' <summary>
    ''' Runs the base validation first, then may rewrite Value_Tx in place when the record is
    ''' flagged for encryption.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        MyBase.Validate(prop)
        ' The property name is upper-cased for ENCRYPT_YN but must match "Value_Tx" exactly, so
        ' "VALUE_TX" does not enter this branch. Because the operator is Or rather than OrElse,
        ' both comparisons are always evaluated.
        If prop.ToUpper = "ENCRYPT_YN" Or prop = "Value_Tx" Then
            ' Only a value that differs from the last accepted one is considered. For example,
            ' after AcceptChanges with Value_Tx "abc", setting it again to "abc" skips encryption.
            ' The flag must be exactly "Y", so "y" does not count.
            If ENCRYPT_YN = "Y" And OriginalValue_Tx <> Value_Tx Then
                ' A null or empty value is never passed to DecryptData or EncryptData.
                If Not String.IsNullOrEmpty(Value_Tx) Then
                    Dim de As New DataSecurity
                    Try
                        ' DecryptData is used only as a probe and its result is discarded. If it
                        ' returns without an exception, the value is left exactly as entered.
                        de.DecryptData(Value_Tx)
                    Catch ex As Exception
                        Dim org As String = Value_Tx
                        ' The encrypted text is written to the field rather than through Value_Tx.
                        ' This raises no NotifyPropertyChanged for the new text and does not pass
                        ' back through this method.
                        m_Value_Tx = de.EncryptData(org)
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the base defaults and then marks the record active and not encrypted. These go
    ''' through the setters, so a change notification fires when the previous value was empty or
    ''' different.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        MyBase.LoadDefaults()
        Activ_YN = "Y"
        ENCRYPT_YN = "N"
    End Sub

#End Region

#Region "Add, Delete, Accept, Reject Changes And Handle Undo"
    ''' <summary>
    ''' A new, empty record is set up through the base LoadNew; no field here is given a value
    ''' directly.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub


    ''' <summary>
    ''' Copies every argument straight into its backing field. This bypasses the setters, so no
    ''' notification or validation happens. The m_Org and m_Old snapshots stay Nothing until
    ''' AcceptChanges or BeginEdit is called.
    ''' </summary>
    Public Sub New( _
    ByVal nSETTING_ID As System.Nullable(Of Decimal), _
    ByVal nName_TX As String, _
    ByVal nValue_Tx As String, _
    ByVal nStore_ID As System.Nullable(Of Decimal), _
    ByVal nREG_NO_NR As System.Nullable(Of Decimal), _
    ByVal nENCRYPT_YN As String, _
    ByVal nRef_POS_Settings_Type_CD As String, _
    ByVal nCreat_DT As System.Nullable(Of Date), _
    ByVal ncreat_by As String, _
    ByVal nMOD_DT As System.Nullable(Of Date), _
    ByVal nmod_by As String, _
    ByVal nActiv_YN As String, _
    ByVal nDefault_Value_TX As String, _
    ByVal nAcceptable_Values_TX As String, _
    ByVal nExplanation_TX As String)
        m_SETTING_ID = nSETTING_ID
        m_Name_TX = nName_TX
        m_Value_Tx = nValue_Tx
        m_Store_ID = nStore_ID
        m_REG_NO_NR = nREG_NO_NR
        m_ENCRYPT_YN = nENCRYPT_YN
        m_Ref_POS_Settings_Type_CD = nRef_POS_Settings_Type_CD
        m_Creat_DT = nCreat_DT
        m_creat_by = ncreat_by
        m_MOD_DT = nMOD_DT
        m_mod_by = nmod_by
        m_Activ_YN = nActiv_YN
        m_Default_Value_TX = nDefault_Value_TX
        m_Acceptable_Values_TX = nAcceptable_Values_TX
        m_Explanation_TX = nExplanation_TX
    End Sub

    ''' <summary>
    ''' Collection that owns this item. CancelEdit uses it to take a new, cancelled item back out of
    ''' the list; when it is Nothing, nothing is removed.
    ''' </summary>
    Friend m_ParentList As V_Pos_Settings_ManagerCollection
#End Region

#Region "Initialization and Parent Setting"

    Public Property ParentList() As V_Pos_Settings_ManagerCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_Pos_Settings_ManagerCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region "Accept, Begin, Cancel"
    ''' <summary>
    ''' Makes the current values the accepted originals. Validate compares Value_Tx with these to
    ''' decide whether a value is new.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Copy All Values to Accept Changes
        m_OrgSETTING_ID = m_SETTING_ID
        m_OrgName_TX = m_Name_TX
        m_OrgValue_Tx = m_Value_Tx
        m_OrgStore_ID = m_Store_ID
        m_OrgREG_NO_NR = m_REG_NO_NR
        m_OrgENCRYPT_YN = m_ENCRYPT_YN
        m_OrgRef_POS_Settings_Type_CD = m_Ref_POS_Settings_Type_CD
        m_OrgCreat_DT = m_Creat_DT
        m_Orgcreat_by = m_creat_by
        m_OrgMOD_DT = m_MOD_DT
        m_Orgmod_by = m_mod_by
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDefault_Value_TX = m_Default_Value_TX
        m_OrgAcceptable_Values_TX = m_Acceptable_Values_TX
        m_OrgExplanation_TX = m_Explanation_TX
        ' The local snapshot is taken before the base accept runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Starts an edit by saving the current values into the m_Old fields for CancelEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes a snapshot. For example: BeginEdit, Name_TX
        ' "A" to "B", BeginEdit again, Name_TX to "C", CancelEdit restores "A", not "B".
        If Not m_Editing Then
            m_OldSETTING_ID = m_SETTING_ID
            m_OldName_TX = m_Name_TX
            m_OldValue_Tx = m_Value_Tx
            m_OldStore_ID = m_Store_ID
            m_OldREG_NO_NR = m_REG_NO_NR
            m_OldENCRYPT_YN = m_ENCRYPT_YN
            m_OldRef_POS_Settings_Type_CD = m_Ref_POS_Settings_Type_CD
            m_OldCreat_DT = m_Creat_DT
            m_Oldcreat_by = m_creat_by
            m_OldMOD_DT = m_MOD_DT
            m_Oldmod_by = m_mod_by
            m_OldActiv_YN = m_Activ_YN
            m_OldDefault_Value_TX = m_Default_Value_TX
            m_OldAcceptable_Values_TX = m_Acceptable_Values_TX
            m_OldExplanation_TX = m_Explanation_TX
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls the fields back to the BeginEdit snapshot by writing the backing fields directly, so
    ''' no change notifications are raised for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            'Reset Original Values
            m_SETTING_ID = m_OldSETTING_ID
            m_Name_TX = m_OldName_TX
            m_Value_Tx = m_OldValue_Tx
            m_Store_ID = m_OldStore_ID
            m_REG_NO_NR = m_OldREG_NO_NR
            m_ENCRYPT_YN = m_OldENCRYPT_YN
            m_Ref_POS_Settings_Type_CD = m_OldRef_POS_Settings_Type_CD
            m_Creat_DT = m_OldCreat_DT
            m_creat_by = m_Oldcreat_by
            m_MOD_DT = m_OldMOD_DT
            m_mod_by = m_Oldmod_by
            m_Activ_YN = m_OldActiv_YN
            m_Default_Value_TX = m_OldDefault_Value_TX
            m_Acceptable_Values_TX = m_OldAcceptable_Values_TX
            m_Explanation_TX = m_OldExplanation_TX
        End If
        ' This check does not depend on m_Editing. A new object that has a parent list is removed
        ' from it on any CancelEdit, even one without a BeginEdit before it.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        ' The edit ends here, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region "Helper Functions"

#End Region

#Region "Public properties And Private Property Vars"
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for SETTING_ID, which PkId also returns as the key.
    ''' </summary>
    Private m_SETTING_ID As System.Nullable(Of Decimal)
    Public Property SETTING_ID() As System.Nullable(Of Decimal)
        Get
            If (m_SETTING_ID.HasValue) Then
                ' The Nullable is rebuilt from its value, which yields the same value as the
                ' field; an empty field is returned as Nothing.
                Return New System.Nullable(Of Decimal)(m_SETTING_ID.Value)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' The setter handles three cases, each of which stores the value and raises a
            ' notification: a value replacing none, no value replacing one, or two values that are
            ' not equal. Setting Nothing over Nothing does nothing.
            If value.HasValue And Not m_SETTING_ID.HasValue Then
                m_SETTING_ID = value
                NotifyPropertyChanged("SETTING_ID")
            ElseIf m_SETTING_ID.HasValue And Not value.HasValue Then
                m_SETTING_ID = value
                NotifyPropertyChanged("SETTING_ID")
            Else
                If value.HasValue Then
                    If m_SETTING_ID.HasValue Then
                        ' Nullable.Equals compares the underlying Decimal values, so 1.0 and 1.00
                        ' count as equal and raise no notification.
                        If Not value.Equals(m_SETTING_ID) Then
                            m_SETTING_ID = value
                            NotifyPropertyChanged("SETTING_ID")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Nothing and "" are treated as the same empty state. Assigning "" over Nothing (or
            ' the reverse) stores nothing and raises no notification, so the field keeps whichever
            ' empty form it had.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_Name_TX) Then
                        ' String.Equals here is ordinal and case-sensitive, so changing "abc" to
                        ' "ABC" counts as a change and notifies.
                        If Not value.Equals(m_Name_TX) Then
                            m_Name_TX = value
                            NotifyPropertyChanged("Name_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_Value_Tx As String
    Public Property Value_Tx() As String
        Get
            Return m_Value_Tx
        End Get
        Set(ByVal value As String)
            ' Same empty-versus-non-empty rules as the other string setters. Any encryption of the
            ' stored text happens only in Validate, not in this setter.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Value_Tx) Then
                m_Value_Tx = value
                NotifyPropertyChanged("Value_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Value_Tx) And String.IsNullOrEmpty(value) Then
                m_Value_Tx = value
                NotifyPropertyChanged("Value_Tx")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_Value_Tx) Then
                        If Not value.Equals(m_Value_Tx) Then
                            m_Value_Tx = value
                            NotifyPropertyChanged("Value_Tx")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_Store_ID As System.Nullable(Of Decimal)
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If (m_Store_ID.HasValue) Then
                Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            Else
                If value.HasValue Then
                    If m_Store_ID.HasValue Then
                        If Not value.Equals(m_Store_ID) Then
                            m_Store_ID = value
                            NotifyPropertyChanged("Store_ID")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_REG_NO_NR As System.Nullable(Of Decimal)
    Public Property REG_NO_NR() As System.Nullable(Of Decimal)
        Get
            If (m_REG_NO_NR.HasValue) Then
                Return New System.Nullable(Of Decimal)(m_REG_NO_NR.Value)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_REG_NO_NR.HasValue Then
                m_REG_NO_NR = value
                NotifyPropertyChanged("REG_NO_NR")
            ElseIf m_REG_NO_NR.HasValue And Not value.HasValue Then
                m_REG_NO_NR = value
                NotifyPropertyChanged("REG_NO_NR")
            Else
                If value.HasValue Then
                    If m_REG_NO_NR.HasValue Then
                        If Not value.Equals(m_REG_NO_NR) Then
                            m_REG_NO_NR = value
                            NotifyPropertyChanged("REG_NO_NR")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_ENCRYPT_YN As String
    ''' <summary>
    ''' Validate compares this flag with "Y" exactly. The setter itself stores any text, including
    ''' "y", without checking it.
    ''' </summary>
    Public Property ENCRYPT_YN() As String
        Get
            Return m_ENCRYPT_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ENCRYPT_YN) Then
                m_ENCRYPT_YN = value
                NotifyPropertyChanged("ENCRYPT_YN")
            ElseIf Not String.IsNullOrEmpty(m_ENCRYPT_YN) And String.IsNullOrEmpty(value) Then
                m_ENCRYPT_YN = value
                NotifyPropertyChanged("ENCRYPT_YN")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_ENCRYPT_YN) Then
                        If Not value.Equals(m_ENCRYPT_YN) Then
                            m_ENCRYPT_YN = value
                            NotifyPropertyChanged("ENCRYPT_YN")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_Ref_POS_Settings_Type_CD As String
    Public Property Ref_POS_Settings_Type_CD() As String
        Get
            Return m_Ref_POS_Settings_Type_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_POS_Settings_Type_CD) Then
                m_Ref_POS_Settings_Type_CD = value
                NotifyPropertyChanged("Ref_POS_Settings_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_POS_Settings_Type_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_POS_Settings_Type_CD = value
                NotifyPropertyChanged("Ref_POS_Settings_Type_CD")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_Ref_POS_Settings_Type_CD) Then
                        If Not value.Equals(m_Ref_POS_Settings_Type_CD) Then
                            m_Ref_POS_Settings_Type_CD = value
                            NotifyPropertyChanged("Ref_POS_Settings_Type_CD")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of Date)
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If (m_Creat_DT.HasValue) Then
                Return New System.Nullable(Of Date)(m_Creat_DT.Value)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            Else
                If value.HasValue Then
                    If m_Creat_DT.HasValue Then
                        If Not value.Equals(m_Creat_DT) Then
                            m_Creat_DT = value
                            NotifyPropertyChanged("Creat_DT")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_creat_by As String
    Public Property creat_by() As String
        Get
            Return m_creat_by
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_creat_by) Then
                m_creat_by = value
                NotifyPropertyChanged("creat_by")
            ElseIf Not String.IsNullOrEmpty(m_creat_by) And String.IsNullOrEmpty(value) Then
                m_creat_by = value
                NotifyPropertyChanged("creat_by")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_creat_by) Then
                        If Not value.Equals(m_creat_by) Then
                            m_creat_by = value
                            NotifyPropertyChanged("creat_by")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_MOD_DT As System.Nullable(Of Date)
    Public Property MOD_DT() As System.Nullable(Of Date)
        Get
            If (m_MOD_DT.HasValue) Then
                Return New System.Nullable(Of Date)(m_MOD_DT.Value)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_MOD_DT.HasValue Then
                m_MOD_DT = value
                NotifyPropertyChanged("MOD_DT")
            ElseIf m_MOD_DT.HasValue And Not value.HasValue Then
                m_MOD_DT = value
                NotifyPropertyChanged("MOD_DT")
            Else
                If value.HasValue Then
                    If m_MOD_DT.HasValue Then
                        If Not value.Equals(m_MOD_DT) Then
                            m_MOD_DT = value
                            NotifyPropertyChanged("MOD_DT")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_mod_by As String
    Public Property mod_by() As String
        Get
            Return m_mod_by
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_mod_by) Then
                m_mod_by = value
                NotifyPropertyChanged("mod_by")
            ElseIf Not String.IsNullOrEmpty(m_mod_by) And String.IsNullOrEmpty(value) Then
                m_mod_by = value
                NotifyPropertyChanged("mod_by")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_mod_by) Then
                        If Not value.Equals(m_mod_by) Then
                            m_mod_by = value
                            NotifyPropertyChanged("mod_by")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_Activ_YN) Then
                        If Not value.Equals(m_Activ_YN) Then
                            m_Activ_YN = value
                            NotifyPropertyChanged("Activ_YN")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_Default_Value_TX As String
    Public Property Default_Value_TX() As String
        Get
            Return m_Default_Value_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_Value_TX) Then
                m_Default_Value_TX = value
                NotifyPropertyChanged("Default_Value_TX")
            ElseIf Not String.IsNullOrEmpty(m_Default_Value_TX) And String.IsNullOrEmpty(value) Then
                m_Default_Value_TX = value
                NotifyPropertyChanged("Default_Value_TX")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_Default_Value_TX) Then
                        If Not value.Equals(m_Default_Value_TX) Then
                            m_Default_Value_TX = value
                            NotifyPropertyChanged("Default_Value_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_Acceptable_Values_TX As String
    Public Property Acceptable_Values_TX() As String
        Get
            Return m_Acceptable_Values_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Acceptable_Values_TX) Then
                m_Acceptable_Values_TX = value
                NotifyPropertyChanged("Acceptable_Values_TX")
            ElseIf Not String.IsNullOrEmpty(m_Acceptable_Values_TX) And String.IsNullOrEmpty(value) Then
                m_Acceptable_Values_TX = value
                NotifyPropertyChanged("Acceptable_Values_TX")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_Acceptable_Values_TX) Then
                        If Not value.Equals(m_Acceptable_Values_TX) Then
                            m_Acceptable_Values_TX = value
                            NotifyPropertyChanged("Acceptable_Values_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Private m_Explanation_TX As String
    Public Property Explanation_TX() As String
        Get
            Return m_Explanation_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Explanation_TX) Then
                m_Explanation_TX = value
                NotifyPropertyChanged("Explanation_TX")
            ElseIf Not String.IsNullOrEmpty(m_Explanation_TX) And String.IsNullOrEmpty(value) Then
                m_Explanation_TX = value
                NotifyPropertyChanged("Explanation_TX")
            Else
                If Not String.IsNullOrEmpty(value) Then
                    If Not String.IsNullOrEmpty(m_Explanation_TX) Then
                        If Not value.Equals(m_Explanation_TX) Then
                            m_Explanation_TX = value
                            NotifyPropertyChanged("Explanation_TX")
                        End If
                    End If
                End If
            End If
        End Set
    End Property


#End Region

#Region "Original Values"
    ''' <summary>
    ''' Undo snapshot, one field per property. BeginEdit writes it and CancelEdit reads it back.
    ''' </summary>
    Private m_OldSETTING_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldValue_Tx As String
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldREG_NO_NR As System.Nullable(Of Decimal)
    Private m_OldENCRYPT_YN As String
    Private m_OldRef_POS_Settings_Type_CD As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_Oldcreat_by As String
    Private m_OldMOD_DT As System.Nullable(Of Date)
    Private m_Oldmod_by As String
    Private m_OldActiv_YN As String
    Private m_OldDefault_Value_TX As String
    Private m_OldAcceptable_Values_TX As String
    Private m_OldExplanation_TX As String

    ''' <summary>
    ''' Accepted snapshot, one field per property. AcceptChanges writes it, and the Original
    ''' properties and Validate read it.
    ''' </summary>
    Private m_OrgSETTING_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgValue_Tx As String
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgREG_NO_NR As System.Nullable(Of Decimal)
    Private m_OrgENCRYPT_YN As String
    Private m_OrgRef_POS_Settings_Type_CD As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_Orgcreat_by As String
    Private m_OrgMOD_DT As System.Nullable(Of Date)
    Private m_Orgmod_by As String
    Private m_OrgActiv_YN As String
    Private m_OrgDefault_Value_TX As String
    Private m_OrgAcceptable_Values_TX As String
    Private m_OrgExplanation_TX As String

#Region "Public Readonly Properties"
    ''' <summary>
    ''' The Original properties return the accepted snapshot by assigning to the property name.
    ''' Before the first AcceptChanges they return Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalSETTING_ID() As System.Nullable(Of Decimal)
        Get
            OriginalSETTING_ID = Me.m_OrgSETTING_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            OriginalName_TX = Me.m_OrgName_TX
        End Get
    End Property

    ''' <summary>
    ''' Validate reads this to tell whether Value_Tx has changed since the last accept.
    ''' </summary>
    Public ReadOnly Property OriginalValue_Tx() As String
        Get
            OriginalValue_Tx = Me.m_OrgValue_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            OriginalStore_ID = Me.m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalREG_NO_NR() As System.Nullable(Of Decimal)
        Get
            OriginalREG_NO_NR = Me.m_OrgREG_NO_NR
        End Get
    End Property

    Public ReadOnly Property OriginalENCRYPT_YN() As String
        Get
            OriginalENCRYPT_YN = Me.m_OrgENCRYPT_YN
        End Get
    End Property

    Public ReadOnly Property OriginalRef_POS_Settings_Type_CD() As String
        Get
            OriginalRef_POS_Settings_Type_CD = Me.m_OrgRef_POS_Settings_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            OriginalCreat_DT = Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property Originalcreat_by() As String
        Get
            Originalcreat_by = Me.m_Orgcreat_by
        End Get
    End Property

    Public ReadOnly Property OriginalMOD_DT() As System.Nullable(Of Date)
        Get
            OriginalMOD_DT = Me.m_OrgMOD_DT
        End Get
    End Property

    Public ReadOnly Property Originalmod_by() As String
        Get
            Originalmod_by = Me.m_Orgmod_by
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            OriginalActiv_YN = Me.m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_Value_TX() As String
        Get
            OriginalDefault_Value_TX = Me.m_OrgDefault_Value_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAcceptable_Values_TX() As String
        Get
            OriginalAcceptable_Values_TX = Me.m_OrgAcceptable_Values_TX
        End Get
    End Property

    Public ReadOnly Property OriginalExplanation_TX() As String
        Get
            OriginalExplanation_TX = Me.m_OrgExplanation_TX
        End Get
    End Property

#End Region

#End Region

#Region "Data Transfer To and From Dto's"
    ''' <summary>
    ''' The key is SETTING_ID boxed as Object. When it has no value, the boxed result is Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.SETTING_ID
        End Get
    End Property
    ''' <summary>
    ''' The single-argument form always accepts the loaded values as the new originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Pos_Settings_Manager)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Values pass through the public setters, so their notification and empty-state rules apply.
    ''' For example, a DTO holding "" for a field that is currently Nothing leaves the field
    ''' Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Pos_Settings_Manager, ByVal Accept As Boolean)
        ' Bracketed by EndDataLoad before any accept or child loading happens.
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the DTO along with the field values.
        Me.IsDeleted = dto.IsDeleted
        Me.SETTING_ID = dto.SETTING_ID
        Me.Name_TX = dto.Name_TX
        Me.Value_Tx = dto.Value_Tx
        Me.Store_ID = dto.Store_ID
        Me.REG_NO_NR = dto.REG_NO_NR
        Me.ENCRYPT_YN = dto.ENCRYPT_YN
        Me.Ref_POS_Settings_Type_CD = dto.Ref_POS_Settings_Type_CD
        Me.Creat_DT = dto.Creat_DT
        Me.creat_by = dto.creat_by
        Me.MOD_DT = dto.MOD_DT
        Me.mod_by = dto.mod_by
        Me.Activ_YN = dto.Activ_YN
        Me.Default_Value_TX = dto.Default_Value_TX
        Me.Acceptable_Values_TX = dto.Acceptable_Values_TX
        Me.Explanation_TX = dto.Explanation_TX
        EndDataLoad()
        ' Passing False keeps the previous originals. In that case Validate and OriginalValue_Tx
        ' still compare against the values from before this load.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Child DTOs are loaded last, after the parent fields and any accept are done.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds and returns a new DTO from the current values and also keeps it in m_Dto.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_Pos_Settings_Manager
        m_Dto = New PosCommon.dtoV_Pos_Settings_Manager
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes priority. An inserted object sets only IsInserted, while HasChanges is
        ' set only for a non-inserted object that has changes. Otherwise both flags keep the DTO's
        ' own defaults.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.SETTING_ID = Me.SETTING_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Value_Tx = Me.Value_Tx
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.REG_NO_NR = Me.REG_NO_NR
        m_Dto.ENCRYPT_YN = Me.ENCRYPT_YN
        m_Dto.Ref_POS_Settings_Type_CD = Me.Ref_POS_Settings_Type_CD
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.creat_by = Me.creat_by
        m_Dto.MOD_DT = Me.MOD_DT
        m_Dto.mod_by = Me.mod_by
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Default_Value_TX = Me.Default_Value_TX
        m_Dto.Acceptable_Values_TX = Me.Acceptable_Values_TX
        m_Dto.Explanation_TX = Me.Explanation_TX
        ' Child DTOs are gathered only after every field of m_Dto has been filled.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the current field values onto a new object created through the parameterless
    ''' constructor, using the setters. Originals, undo values, IsDeleted and the parent list are
    ''' not copied.
    ''' </summary>
    Public Function GetClone() As PosBeData.V_Pos_Settings_Manager
        Dim obj As New PosBeData.V_Pos_Settings_Manager
        ' The clone gets a new Guid, so it is distinct from the source in DtoGUID.
        obj.DtoGUID = System.Guid.NewGuid
        ' SETTING_ID is copied too, so the clone reports the same PkId as its source.
        obj.SETTING_ID = Me.SETTING_ID
        obj.Name_TX = Me.Name_TX
        obj.Value_Tx = Me.Value_Tx
        obj.Store_ID = Me.Store_ID
        obj.REG_NO_NR = Me.REG_NO_NR
        obj.ENCRYPT_YN = Me.ENCRYPT_YN
        obj.Ref_POS_Settings_Type_CD = Me.Ref_POS_Settings_Type_CD
        obj.Creat_DT = Me.Creat_DT
        obj.creat_by = Me.creat_by
        obj.MOD_DT = Me.MOD_DT
        obj.mod_by = Me.mod_by
        obj.Activ_YN = Me.Activ_YN
        obj.Default_Value_TX = Me.Default_Value_TX
        obj.Acceptable_Values_TX = Me.Acceptable_Values_TX
        obj.Explanation_TX = Me.Explanation_TX
        Return obj
    End Function
#End Region

End Class
