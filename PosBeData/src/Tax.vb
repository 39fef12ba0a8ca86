Imports GalriVik
Imports PosCommon

''' <summary>
''' Business object for one tax record. Each field is held three times: the current value, an edit
''' snapshot (Old) for CancelEdit, and an accepted baseline (Org) exposed through the Original
''' properties. Setters raise NotifyPropertyChanged only when the stored value actually changes.
''' </summary>
Public Class Tax
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity of the DTO this object was loaded from. LoadDataFromDto sets it and GetDto sends it
    ''' back, so a round trip keeps the same GUID. BeginEdit, CancelEdit and GetClone do not touch
    ''' it.
    ''' </summary>
    Private m_DtoGUID As Guid

#Region "        Member Variables: (one for each field)"
    ''' <summary>
    ''' Holds the DTO passed to LoadDataFromDto, or the one GetDto built most recently, whichever
    ''' came last.
    ''' </summary>
    Private m_Dto As dtoTax
    Private m_Tax_ID As Decimal?
    Private m_Tax_CD As String
    Private m_Name_TX As String
    Private m_Tax_Rate_NR As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Accounting_Item_ID As Decimal?
    Private m_Min_Taxable_NR As Decimal?

#Region "        Original Value Member Variables: (one for each field)"
    ''' <summary>
    ''' BeginEdit writes these only when no edit is open, and CancelEdit reads them back. Nothing
    ''' else uses them.
    ''' </summary>
    Private m_OldTax_ID As Decimal?
    Private m_OldTax_CD As String
    Private m_OldName_TX As String
    Private m_OldTax_Rate_NR As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldAccounting_Item_ID As Decimal?
    Private m_OldMin_Taxable_NR As Decimal?

#End Region
#Region "        Original Property Values: (one for each field)"
    ''' <summary>
    ''' AcceptChanges is the only method that writes these. The Original properties read them.
    ''' </summary>
    Private m_OrgTax_ID As Decimal?
    Private m_OrgTax_CD As String
    Private m_OrgName_TX As String
    Private m_OrgTax_Rate_NR As Decimal?
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccounting_Item_ID As Decimal?
    Private m_OrgMin_Taxable_NR As Decimal?

#End Region
#End Region

    ''' <summary>
    ''' Friend, so collection code in the same assembly can set it without going through ParentList.
    ''' CancelEdit uses it to remove an unsaved object from its list.
    ''' </summary>
    Friend m_ParentList As TaxCollection

    ''' <summary>
    ''' Going through the property means the default raises a change notification.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' m_Activ_YN starts as Nothing, so this takes the setter's first branch and stores "Y".
        Activ_YN = "Y"
    End Sub

    Public Sub New()
        ' GetClone uses this constructor, so every clone goes through LoadNew before its fields
        ' are assigned.
        LoadNew()
    End Sub

    ''' <summary>
    ''' This sets fields directly, so it raises no notifications and skips LoadNew. The Original
    ''' values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(nTax_ID As Decimal?, nTax_CD As String, nName_TX As String, nTax_Rate_NR As Decimal?, nCreat_DT As Date?, nCreat_BY As String, nMod_DT As Date?, nMod_BY As String, nActiv_YN As String, nAccounting_Item_ID As Decimal?, nMin_Taxable_NR As Decimal?)
        m_Tax_ID = nTax_ID
        m_Tax_CD = nTax_CD
        m_Name_TX = nName_TX
        m_Tax_Rate_NR = nTax_Rate_NR
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Accounting_Item_ID = nAccounting_Item_ID
        m_Min_Taxable_NR = nMin_Taxable_NR
    End Sub

    ''' <summary>
    ''' Reads and writes the same field as m_ParentList. Setting it to Nothing means CancelEdit on a
    ''' new object leaves the object where it is.
    ''' </summary>
    Public Property ParentList As TaxCollection
        Get
            Return m_ParentList
        End Get
        Set(value As TaxCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' The current values become the Original baseline before the base class finishes accepting.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgTax_ID = m_Tax_ID
        m_OrgTax_CD = m_Tax_CD
        m_OrgName_TX = m_Name_TX
        m_OrgTax_Rate_NR = m_Tax_Rate_NR
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgAccounting_Item_ID = m_Accounting_Item_ID
        m_OrgMin_Taxable_NR = m_Min_Taxable_NR

        ' The Org fields are already filled when the base AcceptChanges runs. Moving this call
        ' above them would run it against the previous baseline.
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot. Nested calls keep it, and CancelEdit rolls
        ' back to the state from before the first call.
        If Not m_Editing Then
            m_OldTax_ID = m_Tax_ID
            m_OldTax_CD = m_Tax_CD
            m_OldName_TX = m_Name_TX
            m_OldTax_Rate_NR = m_Tax_Rate_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldAccounting_Item_ID = m_Accounting_Item_ID
            m_OldMin_Taxable_NR = m_Min_Taxable_NR
        End If

        ' Set even on nested calls. Only CancelEdit in this class clears it.
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' The rollback writes the fields directly, so it raises no notifications. Example: Name_TX
        ' is "Sales", BeginEdit runs, then Name_TX is set to "Use", which raises a notification.
        ' CancelEdit then brings back "Sales" silently, so bound views may still show "Use".
        If m_Editing Then
            m_Tax_ID = m_OldTax_ID
            m_Tax_CD = m_OldTax_CD
            m_Name_TX = m_OldName_TX
            m_Tax_Rate_NR = m_OldTax_Rate_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Accounting_Item_ID = m_OldAccounting_Item_ID
            m_Min_Taxable_NR = m_OldMin_Taxable_NR
        End If

        ' This runs even when no edit is in progress, so cancelling a new object always takes it
        ' out of its parent list.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' With m_Editing False, the fields are left as they are, but the object still leaves
            ' the list.
            m_ParentList.Remove(Me)
        End If

        ' Cleared so the next BeginEdit takes a fresh snapshot instead of keeping the old one.
        m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return (m_DtoGUID)
        End Get

        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The setter has three branches: Nothing to a value, a value to Nothing, and one value to a
    ''' different value. Nothing over Nothing, or an equal value, falls through with no change.
    ''' Example: if the field holds 7 and 7 is set again, nothing happens. If 8 is set, it is stored
    ''' and "Tax_ID" is notified.
    ''' </summary>
    Public Property Tax_ID() As Decimal?
        Get
            Return m_Tax_ID
        End Get

        Set(ByVal Value As Decimal?)
            ' Decimal equality ignores scale, so setting 5.00 over a stored 5.0 changes nothing,
            ' raises no notification and keeps the old scale. The same applies to every Decimal?
            ' property.
            If Value.HasValue And Not m_Tax_ID.HasValue Then
                m_Tax_ID = Value
                NotifyPropertyChanged("Tax_ID")
            ElseIf m_Tax_ID.HasValue And Not Value.HasValue Then
                m_Tax_ID = Value
                NotifyPropertyChanged("Tax_ID")
            ElseIf Value.HasValue AndAlso m_Tax_ID.HasValue AndAlso Not Value.Equals(m_Tax_ID) Then
                m_Tax_ID = Value
                NotifyPropertyChanged("Tax_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Value.Equals compares strings ordinally and with case. So "vat" set over "VAT" counts as a
    ''' change: it is stored and notified.
    ''' </summary>
    Public Property Tax_CD() As String
        Get
            Return m_Tax_CD
        End Get

        Set(ByVal Value As String)
            ' Null and "" count as the same empty value. Setting "" over Nothing (or Nothing over
            ' "") leaves the field untouched and raises no notification. Every String property
            ' follows this rule.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_CD) Then
                m_Tax_CD = Value
                NotifyPropertyChanged("Tax_CD")
            ElseIf Not String.IsNullOrEmpty(m_Tax_CD) And String.IsNullOrEmpty(Value) Then
                m_Tax_CD = Value
                NotifyPropertyChanged("Tax_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_CD) AndAlso Not Value.Equals(m_Tax_CD) Then
                m_Tax_CD = Value
                NotifyPropertyChanged("Tax_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A name that differs from the stored one only by leading or trailing spaces is still a
    ''' change. No trimming is done.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get

        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The rate is stored exactly as given, with no range or sign check. Its equality rules are the
    ''' same as Tax_ID's.
    ''' </summary>
    Public Property Tax_Rate_NR() As Decimal?
        Get
            Return m_Tax_Rate_NR
        End Get

        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Tax_Rate_NR.HasValue Then
                m_Tax_Rate_NR = Value
                NotifyPropertyChanged("Tax_Rate_NR")
            ElseIf m_Tax_Rate_NR.HasValue And Not Value.HasValue Then
                m_Tax_Rate_NR = Value
                NotifyPropertyChanged("Tax_Rate_NR")
            ElseIf Value.HasValue AndAlso m_Tax_Rate_NR.HasValue AndAlso Not Value.Equals(m_Tax_Rate_NR) Then
                m_Tax_Rate_NR = Value
                NotifyPropertyChanged("Tax_Rate_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning a date here does not change Mod_DT or Mod_BY. The audit fields change only when a
    ''' caller or a DTO sets them.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            Return m_Creat_DT
        End Get

        Set(ByVal Value As Date?)
            ' DateTime equality compares ticks only, so a value that differs only in Kind is not
            ' stored and raises no notification.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same empty and case rules as Tax_CD.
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting other fields does not update this. It changes only through this setter, CancelEdit
    ''' or the constructor.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            Return m_Mod_DT
        End Get

        Set(ByVal Value As Date?)
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same empty and case rules as Tax_CD. Nothing fills it in automatically.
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any string is accepted here, not just "Y" or "N". Because of the empty rule, setting "" over
    ''' "Y" stores "" and notifies, but setting "" over Nothing is ignored.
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same nullable rules as Tax_ID. No check is made that the ID refers to an
    ''' existing item.
    ''' </summary>
    Public Property Accounting_Item_ID() As Decimal?
        Get
            Return m_Accounting_Item_ID
        End Get

        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Accounting_Item_ID.HasValue Then
                m_Accounting_Item_ID = Value
                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf m_Accounting_Item_ID.HasValue And Not Value.HasValue Then
                m_Accounting_Item_ID = Value
                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf Value.HasValue AndAlso m_Accounting_Item_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Item_ID) Then
                m_Accounting_Item_ID = Value
                NotifyPropertyChanged("Accounting_Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as given, with no check against Tax_Rate_NR or against zero.
    ''' </summary>
    Public Property Min_Taxable_NR() As Decimal?
        Get
            Return m_Min_Taxable_NR
        End Get

        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Min_Taxable_NR.HasValue Then
                m_Min_Taxable_NR = Value
                NotifyPropertyChanged("Min_Taxable_NR")
            ElseIf m_Min_Taxable_NR.HasValue And Not Value.HasValue Then
                m_Min_Taxable_NR = Value
                NotifyPropertyChanged("Min_Taxable_NR")
            ElseIf Value.HasValue AndAlso m_Min_Taxable_NR.HasValue AndAlso Not Value.Equals(m_Min_Taxable_NR) Then
                m_Min_Taxable_NR = Value
                NotifyPropertyChanged("Min_Taxable_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original property returns the baseline from the last AcceptChanges. Example: if
    ''' LoadDataFromDto(dto) loads Tax_CD "A" and Tax_CD is then set to "B", OriginalTax_CD is still
    ''' "A" until AcceptChanges runs again.
    ''' </summary>
    Public ReadOnly Property OriginalTax_ID() As Decimal?
        Get
            Return m_OrgTax_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax_CD() As String
        Get
            Return m_OrgTax_CD
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalTax_Rate_NR() As Decimal?
        Get
            Return m_OrgTax_Rate_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalAccounting_Item_ID() As Decimal?
        Get
            Return m_OrgAccounting_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMin_Taxable_NR() As Decimal?
        Get
            Return m_OrgMin_Taxable_NR
        End Get
    End Property

    ''' <summary>
    ''' This is Nothing until Tax_ID has a value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Returns the Decimal boxed as Object. A Tax_ID with no value boxes to Nothing.
            Return Tax_ID
        End Get
    End Property

    ''' <summary>
    ''' A plain load always accepts, so after it the Original values match the DTO.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoTax)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Values go through the property setters, so a DTO field equal to the current value, or an
    ''' empty string over Nothing, leaves that field unchanged.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoTax, Accept As Boolean)
        StartDataLoad()
        ' Keeps a reference to the caller's DTO rather than a copy. A later GetDto replaces this
        ' reference.
        m_Dto = dto

        ' DtoGUID and IsDeleted are set before the data fields, inside the same StartDataLoad and
        ' EndDataLoad bracket.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' If the DTO's string field is "" and the current one is Nothing, the field stays Nothing.
        ' If the current one holds text, it becomes "".
        Tax_ID = dto.Tax_ID
        Tax_CD = dto.Tax_CD
        Name_TX = dto.Name_TX
        Tax_Rate_NR = dto.Tax_Rate_NR
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Accounting_Item_ID = dto.Accounting_Item_ID
        Min_Taxable_NR = dto.Min_Taxable_NR

        ' AcceptChanges comes after EndDataLoad and before the child DTOs load, so the baseline
        ' covers only this record's own fields.
        EndDataLoad()
        ' With Accept False, the Original values keep their earlier baseline, even though the
        ' fields now hold the loaded data.
        If Accept Then AcceptChanges()

        ' Runs whether Accept is True or False, after this record's own fields are final.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Each call builds a new DTO and replaces m_Dto. Earlier DTOs are not updated afterwards.
    ''' </summary>
    Public Function GetDto() As dtoTax

        ' The object keeps no link to DTOs it returned earlier.
        m_Dto = New dtoTax

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Only one flag is set. An inserted record is sent as inserted, even if it was also edited
        ' afterwards.
        If IsInserted Then
            ' If the record is neither inserted nor changed, both flags keep whatever value a new
            ' dtoTax starts with.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Current values are sent, not the Original ones, so the DTO carries no record of earlier
        ' values.
        m_Dto.Tax_ID = Tax_ID
        m_Dto.Tax_CD = Tax_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Tax_Rate_NR = Tax_Rate_NR
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Accounting_Item_ID = Accounting_Item_ID
        m_Dto.Min_Taxable_NR = Min_Taxable_NR
        ' Runs after m_Dto has been replaced and filled with this record's fields.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy is built through the default constructor and the property setters. DtoGUID,
    ''' IsDeleted, ParentList and the Original values are not copied.
    ''' </summary>
    Public Function GetClone() As Tax
        ' Each setter on the new object starts from empty fields, so a source field holding ""
        ' stays Nothing on the clone. The clone copies Tax_ID, so it returns the same PkId as the
        ' source.
        Return New Tax With
            {
                .Tax_ID = Tax_ID,
                .Tax_CD = Tax_CD,
                .Name_TX = Name_TX,
                .Tax_Rate_NR = Tax_Rate_NR,
                .Creat_DT = Creat_DT,
                .Creat_BY = Creat_BY,
                .Mod_DT = Mod_DT,
                .Mod_BY = Mod_BY,
                .Activ_YN = Activ_YN,
                .Accounting_Item_ID = Accounting_Item_ID,
                .Min_Taxable_NR = Min_Taxable_NR
            }

    End Function

End Class
