' Holds one employee row as an editable business object with change tracking, and moves its data
' to and from a matching transfer object. Each column is kept in three copies: the current value
' behind a public property, an edit snapshot that BeginEdit takes and CancelEdit restores, and an
' accepted baseline that AcceptChanges writes and the Original properties return. LoadDataFromDto
' sends DTO values through the property setters between StartDataLoad and EndDataLoad, then by
' default accepts them as the baseline and loads child DTOs. GetDto works the other way and builds
' a fresh DTO from the current values, marked as inserted or changed. Every setter stores a value
' and calls NotifyPropertyChanged only when the value really differs, and for strings a null and
' an empty string count as equal.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Business Entity object for V_QBEmployee table
''' </summary>
Partial Public Class V_QBEmployee
    Inherits BaseBizDataObject


#Region " Internal member variables "
    ''' <summary>
    ''' Backs EditSequence. In the shown code only that property reads or writes it, so GetDto,
    ''' GetClone and LoadDataFromDto neither copy nor reset it.
    ''' </summary>
    Private m_EditSequence As Integer
    ''' <summary>
    ''' Identity passed to and from the DTO. LoadDataFromDto sets it from the dto, GetDto copies it
    ''' out, and GetClone gives the clone a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the DTO last handled. LoadDataFromDto keeps the caller's instance, and each GetDto
    ''' call replaces it with a newly built one.
    ''' </summary>
    Private m_Dto As dtoV_QBEmployee
    ''' <summary>
    ''' Current column values behind the public properties. The setters change these fields only
    ''' when the incoming value differs. The full constructor and CancelEdit write them directly.
    ''' </summary>
    Private m_UserId As Nullable(Of Decimal)
    Private m_Name As String
    Private m_Username As String
    Private m_Email_TX As String
    Private m_UserNum As Nullable(Of Decimal)
    Private m_Home_Phone As String
    Private m_Cell_Phone As String
    Private m_Fax_Phone As String
    Private m_Activ_YN As String
    Private m_Accounting_Link_ID As String
    Private m_Address_ID As Nullable(Of Decimal)
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Last_Sync_DT As Nullable(Of Date)

    ''' <summary>
    ''' Edit snapshot. BeginEdit fills it only when no edit is open, and CancelEdit reads it back.
    ''' No other shown member touches these fields.
    ''' </summary>
    Private m_OldUserId As Nullable(Of Decimal)
    Private m_OldName As String
    Private m_OldUsername As String
    Private m_OldEmail_TX As String
    Private m_OldUserNum As Nullable(Of Decimal)
    Private m_OldHome_Phone As String
    Private m_OldCell_Phone As String
    Private m_OldFax_Phone As String
    Private m_OldActiv_YN As String
    Private m_OldAccounting_Link_ID As String
    Private m_OldAddress_ID As Nullable(Of Decimal)
    Private m_OldAddress_TX As String
    Private m_OldCity_TX As String
    Private m_OldState_TX As String
    Private m_OldZip_TX As String
    Private m_OldCountry_TX As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldLast_Sync_DT As Nullable(Of Date)

    ''' <summary>
    ''' Accepted baseline, returned read-only by the Original properties. Only AcceptChanges writes
    ''' these fields, so they stay Nothing until it runs for the first time.
    ''' </summary>
    Private m_OrgUserId As Nullable(Of Decimal)
    Private m_OrgName As String
    Private m_OrgUsername As String
    Private m_OrgEmail_TX As String
    Private m_OrgUserNum As Nullable(Of Decimal)
    Private m_OrgHome_Phone As String
    Private m_OrgCell_Phone As String
    Private m_OrgFax_Phone As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccounting_Link_ID As String
    Private m_OrgAddress_ID As Nullable(Of Decimal)
    Private m_OrgAddress_TX As String
    Private m_OrgCity_TX As String
    Private m_OrgState_TX As String
    Private m_OrgZip_TX As String
    Private m_OrgCountry_TX As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgLast_Sync_DT As Nullable(Of Date)

#End Region ' Internal member variables

#Region " Object Properties "
    ''' <summary>
    ''' Plain stored number. It raises no change notification and is not part of the edit snapshot
    ''' or the accepted baseline.
    ''' </summary>
    Public Property EditSequence As Integer
        Set(value As Integer)
            m_EditSequence = value
        End Set
        Get
            Return m_EditSequence
        End Get
    End Property

    ''' <summary>
    ''' Leaves setup to the base LoadNew. Every column field keeps its default of Nothing until a
    ''' setter or a load fills it.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
        Return
    End Sub


    ''' <summary>
    ''' Assigns the fields directly and skips the setters. As a result no notifications fire,
    ''' LoadNew is not called, DtoGUID is not assigned, and the snapshot and baseline fields stay
    ''' empty. Until AcceptChanges runs, the Original properties return Nothing even though the
    ''' current values are filled.
    ''' </summary>
    Public Sub New(ByVal nUserId As Nullable(Of Decimal), ByVal nName As String, ByVal nUsername As String, ByVal nEmail_TX As String, ByVal nUserNum As Nullable(Of Decimal), ByVal nHome_Phone As String, ByVal nCell_Phone As String, ByVal nFax_Phone As String, ByVal nActiv_YN As String, ByVal nAccounting_Link_ID As String, ByVal nAddress_ID As Nullable(Of Decimal), ByVal nAddress_TX As String, ByVal nCity_TX As String, ByVal nState_TX As String, ByVal nZip_TX As String, ByVal nCountry_TX As String, ByVal nMod_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nLast_Sync_DT As Nullable(Of Date))
        Me.m_UserId = nUserId
        Me.m_Name = nName
        Me.m_Username = nUsername
        Me.m_Email_TX = nEmail_TX
        Me.m_UserNum = nUserNum
        Me.m_Home_Phone = nHome_Phone
        Me.m_Cell_Phone = nCell_Phone
        Me.m_Fax_Phone = nFax_Phone
        Me.m_Activ_YN = nActiv_YN
        Me.m_Accounting_Link_ID = nAccounting_Link_ID
        Me.m_Address_ID = nAddress_ID
        Me.m_Address_TX = nAddress_TX
        Me.m_City_TX = nCity_TX
        Me.m_State_TX = nState_TX
        Me.m_Zip_TX = nZip_TX
        Me.m_Country_TX = nCountry_TX
        Me.m_Mod_DT = nMod_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Creat_DT = nCreat_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Last_Sync_DT = nLast_Sync_DT

        Return

    End Sub

    ''' <summary>
    ''' Owning collection. It is Friend so the collection code can set it directly. CancelEdit uses
    ''' it to take a new object back out of the list.
    ''' </summary>
    Friend m_ParentList As V_QBEmployeeCollection
    ''' <summary>
    ''' Plain accessor over m_ParentList with no notification. Setting it does not add the object to
    ''' the collection or remove it.
    ''' </summary>
    Public Property ParentList() As V_QBEmployeeCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As V_QBEmployeeCollection)
            Me.m_ParentList = Value
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Copies every current value into the baseline, so each Original property then matches its
    ''' live property. The edit snapshot and m_Editing are not touched. An open edit can therefore
    ''' still be cancelled back to its pre-edit values after an accept, and those values would then
    ''' differ from the new baseline.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'update original values to match new values.
        Me.m_OrgUserId = Me.m_UserId
        Me.m_OrgName = Me.m_Name
        Me.m_OrgUsername = Me.m_Username
        Me.m_OrgEmail_TX = Me.m_Email_TX
        Me.m_OrgUserNum = Me.m_UserNum
        Me.m_OrgHome_Phone = Me.m_Home_Phone
        Me.m_OrgCell_Phone = Me.m_Cell_Phone
        Me.m_OrgFax_Phone = Me.m_Fax_Phone
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgAccounting_Link_ID = Me.m_Accounting_Link_ID
        Me.m_OrgAddress_ID = Me.m_Address_ID
        Me.m_OrgAddress_TX = Me.m_Address_TX
        Me.m_OrgCity_TX = Me.m_City_TX
        Me.m_OrgState_TX = Me.m_State_TX
        Me.m_OrgZip_TX = Me.m_Zip_TX
        Me.m_OrgCountry_TX = Me.m_Country_TX
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgLast_Sync_DT = Me.m_Last_Sync_DT

        ' The base AcceptChanges is called only after all baseline fields have been copied.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Begin a transacted edit of the object.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The guard keeps the first snapshot when BeginEdit is called several times. For example,
        ' Name is "A", BeginEdit runs, Name is set to "B", and BeginEdit runs again: the snapshot
        ' still holds "A", and CancelEdit restores "A".
        If Not m_Editing Then
            ' Save all property values before possible changes.
            Me.m_OldUserId = Me.m_UserId
            Me.m_OldName = Me.m_Name
            Me.m_OldUsername = Me.m_Username
            Me.m_OldEmail_TX = Me.m_Email_TX
            Me.m_OldUserNum = Me.m_UserNum
            Me.m_OldHome_Phone = Me.m_Home_Phone
            Me.m_OldCell_Phone = Me.m_Cell_Phone
            Me.m_OldFax_Phone = Me.m_Fax_Phone
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldAccounting_Link_ID = Me.m_Accounting_Link_ID
            Me.m_OldAddress_ID = Me.m_Address_ID
            Me.m_OldAddress_TX = Me.m_Address_TX
            Me.m_OldCity_TX = Me.m_City_TX
            Me.m_OldState_TX = Me.m_State_TX
            Me.m_OldZip_TX = Me.m_Zip_TX
            Me.m_OldCountry_TX = Me.m_Country_TX
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldLast_Sync_DT = Me.m_Last_Sync_DT

        End If
        ' Set on every call, including repeat calls that took no new snapshot.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Cancel a transacted edit of the object.
    ''' Object property values are restored to values before the edit was started.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Restores the snapshot only when an edit is open. The fields are written directly, not
        ' through the setters, so no PropertyChanged events are raised for the restored values.
        If Me.m_Editing Then

            ' Reload all property values before editing or changed.
            Me.m_UserId = Me.m_OldUserId
            Me.m_Name = Me.m_OldName
            Me.m_Username = Me.m_OldUsername
            Me.m_Email_TX = Me.m_OldEmail_TX
            Me.m_UserNum = Me.m_OldUserNum
            Me.m_Home_Phone = Me.m_OldHome_Phone
            Me.m_Cell_Phone = Me.m_OldCell_Phone
            Me.m_Fax_Phone = Me.m_OldFax_Phone
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Accounting_Link_ID = Me.m_OldAccounting_Link_ID
            Me.m_Address_ID = Me.m_OldAddress_ID
            Me.m_Address_TX = Me.m_OldAddress_TX
            Me.m_City_TX = Me.m_OldCity_TX
            Me.m_State_TX = Me.m_OldState_TX
            Me.m_Zip_TX = Me.m_OldZip_TX
            Me.m_Country_TX = Me.m_OldCountry_TX
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Last_Sync_DT = Me.m_OldLast_Sync_DT

        End If

        ' This check runs whether or not an edit was open. An object flagged as new that belongs
        ' to a list is removed from that list on cancel. Both operands are evaluated because And
        ' does not short-circuit.
        If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then
            Me.m_ParentList.Remove(Me)
        End If

        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region " Object Properties "
    ''' <summary>
    ''' Required property.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Set(ByVal Value As System.Guid)
            ' Stores the identity with no change notification and no comparison.
            Me.m_DtoGUID = Value
        End Set
        Get
            Return Me.m_DtoGUID
        End Get
    End Property

    ''' <summary>
    ''' The setter has three branches: no value to a value, a value to no value, and one value to a
    ''' different value. Any other case, including Nothing to Nothing, does nothing. Decimal
    ''' equality is numeric, so with 5 stored, setting 5.00 leaves the field holding 5 and raises no
    ''' event.
    ''' </summary>
    Public Property UserId() As Nullable(Of Decimal)
        Set(ByVal Value As Nullable(Of Decimal))
            ' All types
            If Value.HasValue And Not (Me.m_UserId.HasValue) Then
                Me.m_UserId = Value
                Me.NotifyPropertyChanged("UserId")
            Else
                ' All types
                If Me.m_UserId.HasValue And Not (Value.HasValue) Then
                    Me.m_UserId = Value
                    Me.NotifyPropertyChanged("UserId")
                Else
                    If Value.HasValue AndAlso _
                       Me.m_UserId.HasValue AndAlso _
                       Not (Value.Equals(Me.m_UserId)) Then
                        Me.m_UserId = Value
                        Me.NotifyPropertyChanged("UserId")
                    End If
                End If
            End If
        End Set
        Get

            ' Returns Nothing for no value. Otherwise it returns the stored decimal; the cast is
            ' to the same type and does not convert.
            If Not Me.m_UserId.HasValue Then
                Return Nothing
            Else
                Return CType(Me.m_UserId.Value, System.Decimal)
            End If
        End Get
    End Property

    ''' <summary>
    ''' The setter has the same three branches as the nullable properties, with IsNullOrEmpty
    ''' standing in for HasValue. With Nothing stored, setting "" matches no branch, so the field
    ''' stays Nothing and no event fires. The reverse also keeps "". String.Equals is ordinal and
    ''' case-sensitive, so changing "a" to "A" counts as a change.
    ''' </summary>
    Public Property Name() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Name) Then
                Me.m_Name = Value
                Me.NotifyPropertyChanged("Name")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Name) And String.IsNullOrEmpty(Value) Then
                    Me.m_Name = Value
                    Me.NotifyPropertyChanged("Name")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Name) AndAlso _
                       Not (Value.Equals(Me.m_Name)) Then
                        Me.m_Name = Value
                        Me.NotifyPropertyChanged("Name")
                    End If
                End If
            End If
        End Set
        Get
            ' Returns the field as stored, which may be Nothing or an empty string depending on
            ' how the value was first set.
            Return Me.m_Name
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name. Only a switch between empty and non-empty, or between
    ''' two different non-empty strings, stores the value and raises "Username".
    ''' </summary>
    Public Property Username() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Username) Then
                Me.m_Username = Value
                Me.NotifyPropertyChanged("Username")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Username) And String.IsNullOrEmpty(Value) Then
                    Me.m_Username = Value
                    Me.NotifyPropertyChanged("Username")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Username) AndAlso _
                       Not (Value.Equals(Me.m_Username)) Then
                        Me.m_Username = Value
                        Me.NotifyPropertyChanged("Username")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Username
        End Get
    End Property

    ''' <summary>
    ''' Follows the same rules as Name. Whitespace is not empty to IsNullOrEmpty, so setting " "
    ''' over "x" counts as a change, and setting " " over Nothing stores " ".
    ''' </summary>
    Public Property Email_TX() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Email_TX) Then
                Me.m_Email_TX = Value
                Me.NotifyPropertyChanged("Email_TX")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Email_TX) And String.IsNullOrEmpty(Value) Then
                    Me.m_Email_TX = Value
                    Me.NotifyPropertyChanged("Email_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Email_TX) AndAlso _
                       Not (Value.Equals(Me.m_Email_TX)) Then
                        Me.m_Email_TX = Value
                        Me.NotifyPropertyChanged("Email_TX")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Email_TX
        End Get
    End Property

    ''' <summary>
    ''' Follows the same rules as UserId. A numerically equal value with a different scale, such as
    ''' 7.0 over 7, is not stored and raises no event.
    ''' </summary>
    Public Property UserNum() As Nullable(Of Decimal)
        Set(ByVal Value As Nullable(Of Decimal))
            ' All types
            If Value.HasValue And Not (Me.m_UserNum.HasValue) Then
                Me.m_UserNum = Value
                Me.NotifyPropertyChanged("UserNum")
            Else
                ' All types
                If Me.m_UserNum.HasValue And Not (Value.HasValue) Then
                    Me.m_UserNum = Value
                    Me.NotifyPropertyChanged("UserNum")
                Else
                    If Value.HasValue AndAlso _
                       Me.m_UserNum.HasValue AndAlso _
                       Not (Value.Equals(Me.m_UserNum)) Then
                        Me.m_UserNum = Value
                        Me.NotifyPropertyChanged("UserNum")
                    End If
                End If
            End If
        End Set
        Get

            ' Returns Nothing when no number is held. Otherwise it returns the decimal unchanged.
            If Not Me.m_UserNum.HasValue Then
                Return Nothing
            Else
                Return CType(Me.m_UserNum.Value, System.Decimal)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name. A value equal to the stored one, or an empty value
    ''' over Nothing, is ignored.
    ''' </summary>
    Public Property Home_Phone() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Home_Phone) Then
                Me.m_Home_Phone = Value
                Me.NotifyPropertyChanged("Home_Phone")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Home_Phone) And String.IsNullOrEmpty(Value) Then
                    Me.m_Home_Phone = Value
                    Me.NotifyPropertyChanged("Home_Phone")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Home_Phone) AndAlso _
                       Not (Value.Equals(Me.m_Home_Phone)) Then
                        Me.m_Home_Phone = Value
                        Me.NotifyPropertyChanged("Home_Phone")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Home_Phone
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name. Clearing a stored number with Nothing or "" is stored
    ''' and raises "Cell_Phone".
    ''' </summary>
    Public Property Cell_Phone() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Cell_Phone) Then
                Me.m_Cell_Phone = Value
                Me.NotifyPropertyChanged("Cell_Phone")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Cell_Phone) And String.IsNullOrEmpty(Value) Then
                    Me.m_Cell_Phone = Value
                    Me.NotifyPropertyChanged("Cell_Phone")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Cell_Phone) AndAlso _
                       Not (Value.Equals(Me.m_Cell_Phone)) Then
                        Me.m_Cell_Phone = Value
                        Me.NotifyPropertyChanged("Cell_Phone")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Cell_Phone
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name and raises "Fax_Phone" only on a real change.
    ''' </summary>
    Public Property Fax_Phone() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Fax_Phone) Then
                Me.m_Fax_Phone = Value
                Me.NotifyPropertyChanged("Fax_Phone")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Fax_Phone) And String.IsNullOrEmpty(Value) Then
                    Me.m_Fax_Phone = Value
                    Me.NotifyPropertyChanged("Fax_Phone")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Fax_Phone) AndAlso _
                       Not (Value.Equals(Me.m_Fax_Phone)) Then
                        Me.m_Fax_Phone = Value
                        Me.NotifyPropertyChanged("Fax_Phone")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Fax_Phone
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name. Any string is accepted; no set of allowed values is
    ''' enforced here.
    ''' </summary>
    Public Property Activ_YN() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                    Me.m_Activ_YN = Value
                    Me.NotifyPropertyChanged("Activ_YN")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso _
                       Not (Value.Equals(Me.m_Activ_YN)) Then
                        Me.m_Activ_YN = Value
                        Me.NotifyPropertyChanged("Activ_YN")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Activ_YN
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name. The comparison is ordinal, so two values that differ
    ''' only in letter case count as different.
    ''' </summary>
    Public Property Accounting_Link_ID() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Accounting_Link_ID) Then
                Me.m_Accounting_Link_ID = Value
                Me.NotifyPropertyChanged("Accounting_Link_ID")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
                    Me.m_Accounting_Link_ID = Value
                    Me.NotifyPropertyChanged("Accounting_Link_ID")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Accounting_Link_ID) AndAlso _
                       Not (Value.Equals(Me.m_Accounting_Link_ID)) Then
                        Me.m_Accounting_Link_ID = Value
                        Me.NotifyPropertyChanged("Accounting_Link_ID")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Accounting_Link_ID
        End Get
    End Property

    ''' <summary>
    ''' Follows the same rules as UserId. Going from a value to Nothing, or from Nothing to a value,
    ''' always stores the new value and notifies.
    ''' </summary>
    Public Property Address_ID() As Nullable(Of Decimal)
        Set(ByVal Value As Nullable(Of Decimal))
            ' All types
            If Value.HasValue And Not (Me.m_Address_ID.HasValue) Then
                Me.m_Address_ID = Value
                Me.NotifyPropertyChanged("Address_ID")
            Else
                ' All types
                If Me.m_Address_ID.HasValue And Not (Value.HasValue) Then
                    Me.m_Address_ID = Value
                    Me.NotifyPropertyChanged("Address_ID")
                Else
                    If Value.HasValue AndAlso _
                       Me.m_Address_ID.HasValue AndAlso _
                       Not (Value.Equals(Me.m_Address_ID)) Then
                        Me.m_Address_ID = Value
                        Me.NotifyPropertyChanged("Address_ID")
                    End If
                End If
            End If
        End Set
        Get

            ' Returns Nothing when unset. Otherwise it returns the stored decimal with no
            ' conversion.
            If Not Me.m_Address_ID.HasValue Then
                Return Nothing
            Else
                Return CType(Me.m_Address_ID.Value, System.Decimal)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name and raises "Address_TX" only when the text really
    ''' changes.
    ''' </summary>
    Public Property Address_TX() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Address_TX) Then
                Me.m_Address_TX = Value
                Me.NotifyPropertyChanged("Address_TX")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Address_TX) And String.IsNullOrEmpty(Value) Then
                    Me.m_Address_TX = Value
                    Me.NotifyPropertyChanged("Address_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Address_TX) AndAlso _
                       Not (Value.Equals(Me.m_Address_TX)) Then
                        Me.m_Address_TX = Value
                        Me.NotifyPropertyChanged("Address_TX")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Address_TX
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name. An empty value over Nothing is ignored, and the field
    ''' keeps Nothing.
    ''' </summary>
    Public Property City_TX() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_City_TX) Then
                Me.m_City_TX = Value
                Me.NotifyPropertyChanged("City_TX")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_City_TX) And String.IsNullOrEmpty(Value) Then
                    Me.m_City_TX = Value
                    Me.NotifyPropertyChanged("City_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_City_TX) AndAlso _
                       Not (Value.Equals(Me.m_City_TX)) Then
                        Me.m_City_TX = Value
                        Me.NotifyPropertyChanged("City_TX")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_City_TX
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name. The stored text is not trimmed or case-normalised.
    ''' </summary>
    Public Property State_TX() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_State_TX) Then
                Me.m_State_TX = Value
                Me.NotifyPropertyChanged("State_TX")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_State_TX) And String.IsNullOrEmpty(Value) Then
                    Me.m_State_TX = Value
                    Me.NotifyPropertyChanged("State_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_State_TX) AndAlso _
                       Not (Value.Equals(Me.m_State_TX)) Then
                        Me.m_State_TX = Value
                        Me.NotifyPropertyChanged("State_TX")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_State_TX
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name. The value is kept as a string, so leading zeros and
    ''' separators are stored exactly as given.
    ''' </summary>
    Public Property Zip_TX() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Zip_TX) Then
                Me.m_Zip_TX = Value
                Me.NotifyPropertyChanged("Zip_TX")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Zip_TX) And String.IsNullOrEmpty(Value) Then
                    Me.m_Zip_TX = Value
                    Me.NotifyPropertyChanged("Zip_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Zip_TX) AndAlso _
                       Not (Value.Equals(Me.m_Zip_TX)) Then
                        Me.m_Zip_TX = Value
                        Me.NotifyPropertyChanged("Zip_TX")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Zip_TX
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name and raises "Country_TX" only on a real change.
    ''' </summary>
    Public Property Country_TX() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Country_TX) Then
                Me.m_Country_TX = Value
                Me.NotifyPropertyChanged("Country_TX")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Country_TX) And String.IsNullOrEmpty(Value) Then
                    Me.m_Country_TX = Value
                    Me.NotifyPropertyChanged("Country_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Country_TX) AndAlso _
                       Not (Value.Equals(Me.m_Country_TX)) Then
                        Me.m_Country_TX = Value
                        Me.NotifyPropertyChanged("Country_TX")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Country_TX
        End Get
    End Property

    ''' <summary>
    ''' Follows the same three-branch rules as UserId. DateTime equality compares ticks and ignores
    ''' Kind, so a date with the same ticks but a different Kind is not stored and raises no event.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Set(ByVal Value As Nullable(Of Date))
            ' All types
            If Value.HasValue And Not (Me.m_Mod_DT.HasValue) Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            Else
                ' All types
                If Me.m_Mod_DT.HasValue And Not (Value.HasValue) Then
                    Me.m_Mod_DT = Value
                    Me.NotifyPropertyChanged("Mod_DT")
                Else
                    If Value.HasValue AndAlso _
                       Me.m_Mod_DT.HasValue AndAlso _
                       Not (Value.Equals(Me.m_Mod_DT)) Then
                        Me.m_Mod_DT = Value
                        Me.NotifyPropertyChanged("Mod_DT")
                    End If
                End If
            End If
        End Set
        Get
            ' Returns Nothing for no date. Otherwise it returns the stored date; the cast to
            ' DateTime does not convert it.
            If Not Me.m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CType(Me.m_Mod_DT.Value, System.DateTime)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name and raises "Creat_BY" only when the value differs.
    ''' </summary>
    Public Property Creat_BY() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                    Me.m_Creat_BY = Value
                    Me.NotifyPropertyChanged("Creat_BY")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso _
                       Not (Value.Equals(Me.m_Creat_BY)) Then
                        Me.m_Creat_BY = Value
                        Me.NotifyPropertyChanged("Creat_BY")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Creat_BY
        End Get
    End Property

    ''' <summary>
    ''' Follows the same rules as Mod_DT. A date equal in ticks to the stored one leaves the field
    ''' and raises no event.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Set(ByVal Value As Nullable(Of Date))
            ' All types
            If Value.HasValue And Not (Me.m_Creat_DT.HasValue) Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            Else
                ' All types
                If Me.m_Creat_DT.HasValue And Not (Value.HasValue) Then
                    Me.m_Creat_DT = Value
                    Me.NotifyPropertyChanged("Creat_DT")
                Else
                    If Value.HasValue AndAlso _
                       Me.m_Creat_DT.HasValue AndAlso _
                       Not (Value.Equals(Me.m_Creat_DT)) Then
                        Me.m_Creat_DT = Value
                        Me.NotifyPropertyChanged("Creat_DT")
                    End If
                End If
            End If
        End Set
        Get
            ' Returns Nothing when unset. Otherwise it returns the date unchanged.
            If Not Me.m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CType(Me.m_Creat_DT.Value, System.DateTime)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Follows the same change rules as Name. Setting Nothing over a stored value is stored and
    ''' raises "Mod_BY".
    ''' </summary>
    Public Property Mod_BY() As String
        Set(ByVal Value As String)
            ' String Type
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            Else
                ' String Type
                If Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                    Me.m_Mod_BY = Value
                    Me.NotifyPropertyChanged("Mod_BY")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso _
                       Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso _
                       Not (Value.Equals(Me.m_Mod_BY)) Then
                        Me.m_Mod_BY = Value
                        Me.NotifyPropertyChanged("Mod_BY")
                    End If
                End If
            End If
        End Set
        Get
            Return Me.m_Mod_BY
        End Get
    End Property

    ''' <summary>
    ''' Follows the same rules as Mod_DT. Setting Nothing while already Nothing matches no branch
    ''' and does nothing.
    ''' </summary>
    Public Property Last_Sync_DT() As Nullable(Of Date)
        Set(ByVal Value As Nullable(Of Date))
            ' All types
            If Value.HasValue And Not (Me.m_Last_Sync_DT.HasValue) Then
                Me.m_Last_Sync_DT = Value
                Me.NotifyPropertyChanged("Last_Sync_DT")
            Else
                ' All types
                If Me.m_Last_Sync_DT.HasValue And Not (Value.HasValue) Then
                    Me.m_Last_Sync_DT = Value
                    Me.NotifyPropertyChanged("Last_Sync_DT")
                Else
                    If Value.HasValue AndAlso _
                       Me.m_Last_Sync_DT.HasValue AndAlso _
                       Not (Value.Equals(Me.m_Last_Sync_DT)) Then
                        Me.m_Last_Sync_DT = Value
                        Me.NotifyPropertyChanged("Last_Sync_DT")
                    End If
                End If
            End If
        End Set
        Get
            ' Returns Nothing when no sync date is held. Otherwise it returns the stored date.
            If Not Me.m_Last_Sync_DT.HasValue Then
                Return Nothing
            Else
                Return CType(Me.m_Last_Sync_DT.Value, System.DateTime)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Each Original property returns the baseline saved by the last AcceptChanges, or Nothing if
    ''' AcceptChanges has never run. These properties are read-only and never raise notifications.
    ''' </summary>
    Public ReadOnly Property OriginalUserId() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgUserId
        End Get
    End Property

    Public ReadOnly Property OriginalName() As String
        Get
            Return Me.m_OrgName
        End Get
    End Property

    Public ReadOnly Property OriginalUsername() As String
        Get
            Return Me.m_OrgUsername
        End Get
    End Property

    Public ReadOnly Property OriginalEmail_TX() As String
        Get
            Return Me.m_OrgEmail_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUserNum() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgUserNum
        End Get
    End Property

    Public ReadOnly Property OriginalHome_Phone() As String
        Get
            Return Me.m_OrgHome_Phone
        End Get
    End Property

    Public ReadOnly Property OriginalCell_Phone() As String
        Get
            Return Me.m_OrgCell_Phone
        End Get
    End Property

    Public ReadOnly Property OriginalFax_Phone() As String
        Get
            Return Me.m_OrgFax_Phone
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Link_ID() As String
        Get
            Return Me.m_OrgAccounting_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAddress_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgAddress_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAddress_TX() As String
        Get
            Return Me.m_OrgAddress_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCity_TX() As String
        Get
            Return Me.m_OrgCity_TX
        End Get
    End Property

    Public ReadOnly Property OriginalState_TX() As String
        Get
            Return Me.m_OrgState_TX
        End Get
    End Property

    Public ReadOnly Property OriginalZip_TX() As String
        Get
            Return Me.m_OrgZip_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCountry_TX() As String
        Get
            Return Me.m_OrgCountry_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Sync_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgLast_Sync_DT
        End Get
    End Property


#End Region

#Region " DTO "
    ''' <summary>
    ''' Returns UserId boxed as Object, so the key is Nothing when UserId holds no value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.UserId
        End Get
    End Property
    ''' <summary>
    ''' Shorthand overload that loads the dto and accepts it as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_QBEmployee)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The dto must not be Nothing; reading dto.DtoGUID would throw first. Values go through the
    ''' property setters, so only real differences are stored and notified. A Nothing or empty
    ''' string in the dto clears a non-empty field, while an empty string over Nothing leaves
    ''' Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_QBEmployee, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto before any column values are set.
        Me.IsDeleted = dto.IsDeleted

        Me.UserId = dto.UserId
        Me.Name = dto.Name
        Me.Username = dto.Username
        Me.Email_TX = dto.Email_TX
        Me.UserNum = dto.UserNum
        Me.Home_Phone = dto.Home_Phone
        Me.Cell_Phone = dto.Cell_Phone
        Me.Fax_Phone = dto.Fax_Phone
        Me.Activ_YN = dto.Activ_YN
        Me.Accounting_Link_ID = dto.Accounting_Link_ID
        Me.Address_ID = dto.Address_ID
        Me.Address_TX = dto.Address_TX
        Me.City_TX = dto.City_TX
        Me.State_TX = dto.State_TX
        Me.Zip_TX = dto.Zip_TX
        Me.Country_TX = dto.Country_TX
        Me.Mod_DT = dto.Mod_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Last_Sync_DT = dto.Last_Sync_DT

        ' Closes the load bracket opened by StartDataLoad before any accept runs.
        Me.EndDataLoad()

        ' With Accept False, the baseline keeps its previous values, so the loaded values read as
        ' differences when compared with the Original properties.
        If Accept Then
            Me.AcceptChanges()
        End If

        ' Child DTOs are loaded last, after this object's own fields and the optional accept.
        Me.LoadDataInChildDtos()

    End Sub
    ''' <summary>
    ''' Builds a new DTO on each call and stores it in m_Dto, replacing any dto kept from a load.
    ''' The values copied are the current ones, not the baseline.
    ''' </summary>
    Public Function GetDto() As dtoV_QBEmployee
        m_Dto = New dtoV_QBEmployee
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority. An inserted object that also has changes is flagged only as
        ' inserted. When neither applies, both flags keep the dto's defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.UserId = Me.UserId
        m_Dto.Name = Me.Name
        m_Dto.Username = Me.Username
        m_Dto.Email_TX = Me.Email_TX
        m_Dto.UserNum = Me.UserNum
        m_Dto.Home_Phone = Me.Home_Phone
        m_Dto.Cell_Phone = Me.Cell_Phone
        m_Dto.Fax_Phone = Me.Fax_Phone
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Accounting_Link_ID = Me.Accounting_Link_ID
        m_Dto.Address_ID = Me.Address_ID
        m_Dto.Address_TX = Me.Address_TX
        m_Dto.City_TX = Me.City_TX
        m_Dto.State_TX = Me.State_TX
        m_Dto.Zip_TX = Me.Zip_TX
        m_Dto.Country_TX = Me.Country_TX
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Last_Sync_DT = Me.Last_Sync_DT

        ' Child DTOs are gathered only after every field of this DTO has been filled.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Creates the copy with the default constructor, so LoadNew runs on it. It then gives the copy
    ''' a new DtoGUID so the two cannot share an identity.
    ''' </summary>
    Public Function GetClone() As V_QBEmployee
        Dim clone As New V_QBEmployee
        clone.DtoGUID = System.Guid.NewGuid
        ' Values are copied through the setters, so the clone raises a notification for each
        ' non-empty value. IsDeleted, EditSequence, ParentList and the baseline are not copied.
        clone.UserId = Me.UserId
        clone.Name = Me.Name
        clone.Username = Me.Username
        clone.Email_TX = Me.Email_TX
        clone.UserNum = Me.UserNum
        clone.Home_Phone = Me.Home_Phone
        clone.Cell_Phone = Me.Cell_Phone
        clone.Fax_Phone = Me.Fax_Phone
        clone.Activ_YN = Me.Activ_YN
        clone.Accounting_Link_ID = Me.Accounting_Link_ID
        clone.Address_ID = Me.Address_ID
        clone.Address_TX = Me.Address_TX
        clone.City_TX = Me.City_TX
        clone.State_TX = Me.State_TX
        clone.Zip_TX = Me.Zip_TX
        clone.Country_TX = Me.Country_TX
        clone.Mod_DT = Me.Mod_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Creat_DT = Me.Creat_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Last_Sync_DT = Me.Last_Sync_DT

        ' The clone's baseline stays empty until AcceptChanges is called on it, so its Original
        ' properties return Nothing.
        Return clone

    End Function


#End Region

End Class
