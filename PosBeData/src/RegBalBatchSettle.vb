' Holds one batch-settle record of fourteen fields as an editable business object that tracks
' changes. Each field exists in three copies: the current value, an "Old" snapshot that BeginEdit
' takes and CancelEdit restores, and an "Org" snapshot that AcceptChanges takes and the Original
' read-only properties return. Data comes in through LoadDataFromDto, which sets every field
' through the property setters between StartDataLoad and EndDataLoad and then, by default, calls
' AcceptChanges. Data goes out through GetDto, which builds a new dto on each call. The setters
' assign and raise NotifyPropertyChanged only when the value really differs, and PosProcDiff
' derives the gap between the batch total and the processed total.
Option Explicit On
Option Strict On


Partial Public Class RegBalBatchSettle
    Inherits GalriVik.BaseBizDataObject


    ''' <summary>
    ''' Copied to and from the dto so that an object can be matched to the dto it was loaded from or
    ''' written to; it is not part of GetClone's copy.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto; GetDto replaces it
    ''' with a new instance each time it is called.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRegBalBatchSettle


    '------Property Variables-------

    Private m_Reg_Bal_Batch_ID As Nullable(Of Decimal)
    Private m_Proc_Total_NR As Nullable(Of Decimal)
    Private m_Reg_Bal_Batch_Setup_ID As Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Batch_Total_NR As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Url_TX As String
    Private m_Order_NR As Nullable(Of Decimal)
    Private m_Desc_TX As String
    Private m_Batch_Dt As Nullable(Of DateTime)
    Private m_Completed_YN As String
    ''' <summary>
    ''' Snapshot taken by BeginEdit and written back by CancelEdit; AcceptChanges leaves these
    ''' fields untouched.
    ''' </summary>
    Private m_OldReg_Bal_Batch_ID As Nullable(Of Decimal)
    Private m_OldProc_Total_NR As Nullable(Of Decimal)
    Private m_OldReg_Bal_Batch_Setup_ID As Nullable(Of Decimal)
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldBatch_Total_NR As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldUrl_TX As String
    Private m_OldOrder_NR As Nullable(Of Decimal)
    Private m_OldDesc_TX As String
    Private m_OldBatch_Dt As Nullable(Of DateTime)
    Private m_OldCompleted_YN As String
    ''' <summary>
    ''' Snapshot taken by AcceptChanges and read only through the Original properties; these fields
    ''' stay Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgReg_Bal_Batch_ID As Nullable(Of Decimal)
    Private m_OrgProc_Total_NR As Nullable(Of Decimal)
    Private m_OrgReg_Bal_Batch_Setup_ID As Nullable(Of Decimal)
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgBatch_Total_NR As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgUrl_TX As String
    Private m_OrgOrder_NR As Nullable(Of Decimal)
    Private m_OrgDesc_TX As String
    Private m_OrgBatch_Dt As Nullable(Of DateTime)
    Private m_OrgCompleted_YN As String

    '------Parent Property Variables-------

    Friend m_ParentList As RegBalBatchSettleCollection

    '-------------Computational Properties---------


    Public ReadOnly Property PosProcDiff() As Decimal
        Get
            ' Treats a missing total as zero, so only processed 80 gives -80, only batch 100 gives
            ' 100, batch 100 with processed 80 gives 20, and neither gives 0.
            If Proc_Total_NR IsNot Nothing AndAlso Batch_Total_NR Is Nothing Then
                Return -Proc_Total_NR.Value
            ElseIf Proc_Total_NR Is Nothing AndAlso Batch_Total_NR IsNot Nothing Then
                Return Batch_Total_NR.Value
            ElseIf Proc_Total_NR IsNot Nothing AndAlso Batch_Total_NR IsNot Nothing Then
                ' Both operands have values on this branch, so the lifted subtraction cannot yield
                ' Nothing and .Value does not throw.
                Return (Batch_Total_NR - Proc_Total_NR).Value
            Else
                ' Both totals are Nothing here, so the result is zero rather than Nothing because
                ' the property type is plain Decimal.
                Return 0
            End If

        End Get
    End Property

    '------ Constructors ------

    Public Sub New()

        ' Only this constructor calls LoadNew; the field constructor below does not.
        LoadNew()

    End Sub


    ''' <summary>
    ''' Builds an object from known values by writing the backing fields directly, so no
    ''' NotifyPropertyChanged is raised and the Old and Org snapshots stay Nothing until BeginEdit
    ''' or AcceptChanges runs.
    ''' </summary>
    Public Sub New( _
                nReg_Bal_Batch_ID As Nullable(Of Decimal), _
                nProc_Total_NR As Nullable(Of Decimal), _
                nReg_Bal_Batch_Setup_ID As Nullable(Of Decimal), _
                nCreat_BY As String, _
                nCreat_DT As Nullable(Of DateTime), _
                nMod_BY As String, _
                nMod_DT As Nullable(Of DateTime), _
                nBatch_Total_NR As Nullable(Of Decimal), _
                nName_TX As String, _
                nUrl_TX As String, _
                nOrder_NR As Nullable(Of Decimal), _
                nDesc_TX As String, _
                nBatch_Dt As Nullable(Of DateTime), _
                nCompleted_YN As String _
                )

        m_Reg_Bal_Batch_ID = nReg_Bal_Batch_ID
        m_Proc_Total_NR = nProc_Total_NR
        m_Reg_Bal_Batch_Setup_ID = nReg_Bal_Batch_Setup_ID
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Batch_Total_NR = nBatch_Total_NR
        m_Name_TX = nName_TX
        m_Url_TX = nUrl_TX
        m_Order_NR = nOrder_NR
        m_Desc_TX = nDesc_TX
        m_Batch_Dt = nBatch_Dt
        m_Completed_YN = nCompleted_YN

    End Sub


    '------Parent Properties------

    Public Property ParentList() As RegBalBatchSettleCollection

        Get
            Return m_ParentList
        End Get

        Set(ByVal value As RegBalBatchSettleCollection)
            m_ParentList = value
        End Set

    End Property


    ''' <summary>
    ''' Makes the current values the new baseline for the Original properties, then lets the base
    ''' class finish its own acceptance.
    ''' </summary>
    Public Overrides Sub AcceptChanges()


        '------Field Variables------

        m_OrgReg_Bal_Batch_ID = m_Reg_Bal_Batch_ID
        m_OrgProc_Total_NR = m_Proc_Total_NR
        m_OrgReg_Bal_Batch_Setup_ID = m_Reg_Bal_Batch_Setup_ID
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgBatch_Total_NR = m_Batch_Total_NR
        m_OrgName_TX = m_Name_TX
        m_OrgUrl_TX = m_Url_TX
        m_OrgOrder_NR = m_Order_NR
        m_OrgDesc_TX = m_Desc_TX
        m_OrgBatch_Dt = m_Batch_Dt
        m_OrgCompleted_YN = m_Completed_YN

        ' Runs after the Org copies, so the base logic sees the snapshot already updated.
        MyBase.AcceptChanges()

    End Sub

    '------Override BeginEdit------

    Public Overrides Sub BeginEdit()

        ' Takes the snapshot only on the first call, so a second BeginEdit before CancelEdit keeps
        ' the earliest values instead of overwriting them with edited ones.
        If Not m_Editing Then

            '------Field Variables------

            m_OldReg_Bal_Batch_ID = m_Reg_Bal_Batch_ID
            m_OldProc_Total_NR = m_Proc_Total_NR
            m_OldReg_Bal_Batch_Setup_ID = m_Reg_Bal_Batch_Setup_ID
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldBatch_Total_NR = m_Batch_Total_NR
            m_OldName_TX = m_Name_TX
            m_OldUrl_TX = m_Url_TX
            m_OldOrder_NR = m_Order_NR
            m_OldDesc_TX = m_Desc_TX
            m_OldBatch_Dt = m_Batch_Dt
            m_OldCompleted_YN = m_Completed_YN
        End If

        ' Set on every call, also when a snapshot was already taken; CancelEdit checks this flag.
        m_Editing = True

    End Sub

    '------Override CancelEdit------

    Public Overrides Sub CancelEdit()

        ' Restores only if BeginEdit ran, and writes the backing fields directly, so bound
        ' listeners get no change notification for the restored values.
        If m_Editing Then

            '------Field Variables------

            m_Reg_Bal_Batch_ID = m_OldReg_Bal_Batch_ID
            m_Proc_Total_NR = m_OldProc_Total_NR
            m_Reg_Bal_Batch_Setup_ID = m_OldReg_Bal_Batch_Setup_ID
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Batch_Total_NR = m_OldBatch_Total_NR
            m_Name_TX = m_OldName_TX
            m_Url_TX = m_OldUrl_TX
            m_Order_NR = m_OldOrder_NR
            m_Desc_TX = m_OldDesc_TX
            m_Batch_Dt = m_OldBatch_Dt
            m_Completed_YN = m_OldCompleted_YN
        End If

        '------Remove from List if applicable

        If m_NewObject Then


            ' Runs whether or not an edit was open, so calling CancelEdit on a new object that
            ' belongs to a list takes it out of that list; with no parent list only the field
            ' restore applies.
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If

        End If


        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub


    '------DtoGUID property------

    Public Property DtoGUID() As System.Guid
        Get
            Return (m_DtoGUID)
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    '------Public Properties-----

    '------Reg_Bal_Batch_ID property------

    Public Property Reg_Bal_Batch_ID() As Nullable(Of Decimal)
        Get
            ' Returns Nothing or the same value, so the result always equals the backing field;
            ' the other nullable getters follow the same shape.
            If Not m_Reg_Bal_Batch_ID.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Bal_Batch_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            ' Three cases cause an assignment: Nothing to a value, a value to Nothing, or two
            ' different values; Decimal equality is by numeric value, so 1.0 over 1.00 is seen as
            ' no change and raises no notification. The same pattern repeats for every nullable
            ' property.
            If Value.HasValue And Not m_Reg_Bal_Batch_ID.HasValue Then
                m_Reg_Bal_Batch_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
            ElseIf m_Reg_Bal_Batch_ID.HasValue And Not Value.HasValue Then
                m_Reg_Bal_Batch_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
            ElseIf (Value.HasValue AndAlso m_Reg_Bal_Batch_ID.HasValue) AndAlso Not Value.Equals(m_Reg_Bal_Batch_ID) Then
                m_Reg_Bal_Batch_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
            End If


        End Set
    End Property


    '------Proc_Total_NR property------

    Public Property Proc_Total_NR() As Nullable(Of Decimal)
        Get
            If Not m_Proc_Total_NR.HasValue Then
                Return Nothing
            Else
                Return m_Proc_Total_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If Value.HasValue And Not m_Proc_Total_NR.HasValue Then
                m_Proc_Total_NR = Value
                NotifyPropertyChanged("Proc_Total_NR")
            ElseIf m_Proc_Total_NR.HasValue And Not Value.HasValue Then
                m_Proc_Total_NR = Value
                NotifyPropertyChanged("Proc_Total_NR")
            ElseIf (Value.HasValue AndAlso m_Proc_Total_NR.HasValue) AndAlso Not Value.Equals(m_Proc_Total_NR) Then
                m_Proc_Total_NR = Value
                NotifyPropertyChanged("Proc_Total_NR")
            End If


        End Set
    End Property

    '------Property for parent table

    '------Reg_Bal_Batch_Setup_ID property------

    Public Property Reg_Bal_Batch_Setup_ID() As Nullable(Of Decimal)
        Get
            If Not m_Reg_Bal_Batch_Setup_ID.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Bal_Batch_Setup_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If Value.HasValue And Not m_Reg_Bal_Batch_Setup_ID.HasValue Then
                m_Reg_Bal_Batch_Setup_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
            ElseIf m_Reg_Bal_Batch_Setup_ID.HasValue And Not Value.HasValue Then
                m_Reg_Bal_Batch_Setup_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
            ElseIf (Value.HasValue AndAlso m_Reg_Bal_Batch_Setup_ID.HasValue) AndAlso Not Value.Equals(m_Reg_Bal_Batch_Setup_ID) Then
                m_Reg_Bal_Batch_Setup_ID = Value
                NotifyPropertyChanged("Reg_Bal_Batch_Setup_ID")
            End If


        End Set
    End Property


    '------Creat_BY property------

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)

            ' Nothing and an empty string count as the same state, so setting "" over Nothing, or
            ' Nothing over "", neither assigns nor notifies and the old form is kept; Equals is
            ' ordinal and case-sensitive, so "abc" over "ABC" counts as a change. Every string
            ' property follows this pattern.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If


        End Set
    End Property


    '------Creat_DT property------

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))

            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso m_Creat_DT.HasValue) AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If


        End Set
    End Property


    '------Mod_BY property------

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
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If


        End Set
    End Property


    '------Mod_DT property------

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))

            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso m_Mod_DT.HasValue) AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If


        End Set
    End Property


    '------Batch_Total_NR property------

    Public Property Batch_Total_NR() As Nullable(Of Decimal)
        Get
            If Not m_Batch_Total_NR.HasValue Then
                Return Nothing
            Else
                Return m_Batch_Total_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If Value.HasValue And Not m_Batch_Total_NR.HasValue Then
                m_Batch_Total_NR = Value
                NotifyPropertyChanged("Batch_Total_NR")
            ElseIf m_Batch_Total_NR.HasValue And Not Value.HasValue Then
                m_Batch_Total_NR = Value
                NotifyPropertyChanged("Batch_Total_NR")
            ElseIf (Value.HasValue AndAlso m_Batch_Total_NR.HasValue) AndAlso Not Value.Equals(m_Batch_Total_NR) Then
                m_Batch_Total_NR = Value
                NotifyPropertyChanged("Batch_Total_NR")
            End If


        End Set
    End Property


    '------Name_TX property------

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
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX)) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If


        End Set
    End Property


    '------Url_TX property------

    Public Property Url_TX() As String
        Get
            Return m_Url_TX
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Url_TX) Then
                m_Url_TX = Value
                NotifyPropertyChanged("Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Url_TX) And String.IsNullOrEmpty(Value) Then
                m_Url_TX = Value
                NotifyPropertyChanged("Url_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Url_TX)) AndAlso Not Value.Equals(m_Url_TX) Then
                m_Url_TX = Value
                NotifyPropertyChanged("Url_TX")
            End If


        End Set
    End Property


    '------Order_NR property------

    Public Property Order_NR() As Nullable(Of Decimal)
        Get
            If Not m_Order_NR.HasValue Then
                Return Nothing
            Else
                Return m_Order_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If Value.HasValue And Not m_Order_NR.HasValue Then
                m_Order_NR = Value
                NotifyPropertyChanged("Order_NR")
            ElseIf m_Order_NR.HasValue And Not Value.HasValue Then
                m_Order_NR = Value
                NotifyPropertyChanged("Order_NR")
            ElseIf (Value.HasValue AndAlso m_Order_NR.HasValue) AndAlso Not Value.Equals(m_Order_NR) Then
                m_Order_NR = Value
                NotifyPropertyChanged("Order_NR")
            End If


        End Set
    End Property


    '------Desc_TX property------

    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX)) AndAlso Not Value.Equals(m_Desc_TX) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            End If


        End Set
    End Property


    '------Batch_Dt property------

    Public Property Batch_Dt() As Nullable(Of DateTime)
        Get
            If Not m_Batch_Dt.HasValue Then
                Return Nothing
            Else
                Return m_Batch_Dt.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))

            If Value.HasValue And Not m_Batch_Dt.HasValue Then
                m_Batch_Dt = Value
                NotifyPropertyChanged("Batch_Dt")
            ElseIf m_Batch_Dt.HasValue And Not Value.HasValue Then
                m_Batch_Dt = Value
                NotifyPropertyChanged("Batch_Dt")
            ElseIf (Value.HasValue AndAlso m_Batch_Dt.HasValue) AndAlso Not Value.Equals(m_Batch_Dt) Then
                m_Batch_Dt = Value
                NotifyPropertyChanged("Batch_Dt")
            End If


        End Set
    End Property


    '------Completed_YN property------

    Public Property Completed_YN() As String
        Get
            Return m_Completed_YN
        End Get
        Set(ByVal Value As String)

            ' Applies the same empty-equals-Nothing rule as the other strings, so clearing this
            ' flag to "" when it already holds Nothing is ignored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Completed_YN) Then
                m_Completed_YN = Value
                NotifyPropertyChanged("Completed_YN")
            ElseIf Not String.IsNullOrEmpty(m_Completed_YN) And String.IsNullOrEmpty(Value) Then
                m_Completed_YN = Value
                NotifyPropertyChanged("Completed_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Completed_YN)) AndAlso Not Value.Equals(m_Completed_YN) Then
                m_Completed_YN = Value
                NotifyPropertyChanged("Completed_YN")
            End If


        End Set
    End Property


    '------Public ReadOnly Properties------


    Public ReadOnly Property OriginalReg_Bal_Batch_ID() As Nullable(Of Decimal)
        Get
            ' Reflects the value at the last AcceptChanges, not at the last BeginEdit; the other
            ' Original properties work the same way.
            Return m_OrgReg_Bal_Batch_ID
        End Get
    End Property
    Public ReadOnly Property OriginalProc_Total_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgProc_Total_NR
        End Get
    End Property
    Public ReadOnly Property OriginalReg_Bal_Batch_Setup_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Bal_Batch_Setup_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalBatch_Total_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgBatch_Total_NR
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUrl_TX() As String
        Get
            Return m_OrgUrl_TX
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgOrder_NR
        End Get
    End Property
    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBatch_Dt() As Nullable(Of DateTime)
        Get
            Return m_OrgBatch_Dt
        End Get
    End Property
    Public ReadOnly Property OriginalCompleted_YN() As String
        Get
            Return m_OrgCompleted_YN
        End Get
    End Property


    '------Public Primary Key------

    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The key is the batch id, returned boxed, or Nothing while that id is unset.
            Return Reg_Bal_Batch_ID
        End Get
    End Property

    '------Load from DTO------

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalBatchSettle)
        ' Loads and accepts in one step, so afterwards the Original properties equal the loaded
        ' values.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Pass Accept False to keep the previous Org baseline, so the loaded values stay pending
    ''' changes against it.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalBatchSettle, ByVal Accept As Boolean)

        ' The assignments below go through the property setters, which also call
        ' NotifyPropertyChanged; they are bracketed by StartDataLoad and EndDataLoad for that
        ' reason.
        StartDataLoad()

        ' Kept so the object still references the dto it was loaded from after this call returns.
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        ' Set before the field values, directly from the dto flag.
        IsDeleted = dto.IsDeleted
        ' Because the setters skip equal values, a dto field that is Nothing or "" does not
        ' replace a current Nothing or "" string, and equal numbers raise no notification.
        Reg_Bal_Batch_ID = dto.Reg_Bal_Batch_ID
        Proc_Total_NR = dto.Proc_Total_NR
        Reg_Bal_Batch_Setup_ID = dto.Reg_Bal_Batch_Setup_ID
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Batch_Total_NR = dto.Batch_Total_NR
        Name_TX = dto.Name_TX
        Url_TX = dto.Url_TX
        Order_NR = dto.Order_NR
        Desc_TX = dto.Desc_TX
        Batch_Dt = dto.Batch_Dt
        Completed_YN = dto.Completed_YN

        EndDataLoad()

        ' Acceptance runs after EndDataLoad, so the Org snapshot is taken from the fully loaded
        ' values.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs on both paths, after AcceptChanges when Accept is True.
        LoadDataInChildDtos()

    End Sub


    Public Function GetDto() As PosCommon.dtoRegBalBatchSettle

        ' A new dto is built on every call, so a dto returned earlier is not changed by later
        ' edits to this object.
        m_Dto = New PosCommon.dtoRegBalBatchSettle

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' At most one state flag is set: an inserted object reports IsInserted even if it also has
        ' changes, and HasChanges is set only for objects that are not inserted; otherwise both
        ' keep the dto's defaults.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Reg_Bal_Batch_ID = Me.Reg_Bal_Batch_ID
        m_Dto.Proc_Total_NR = Me.Proc_Total_NR
        m_Dto.Reg_Bal_Batch_Setup_ID = Me.Reg_Bal_Batch_Setup_ID
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Batch_Total_NR = Me.Batch_Total_NR
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Url_TX = Me.Url_TX
        m_Dto.Order_NR = Me.Order_NR
        m_Dto.Desc_TX = Me.Desc_TX
        m_Dto.Batch_Dt = Me.Batch_Dt
        m_Dto.Completed_YN = Me.Completed_YN

        ' Runs after the parent fields are filled in, while m_Dto already refers to the new dto.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies only the fourteen data fields through the setters; DtoGUID, ParentList and the Old
    ''' and Org snapshots are not copied, so the clone starts with no baseline.
    ''' </summary>
    Public Function GetClone() As RegBalBatchSettle
        ' Built with the parameterless constructor, so LoadNew runs before any field is copied.
        Dim obj As New RegBalBatchSettle
        obj.Reg_Bal_Batch_ID = Me.Reg_Bal_Batch_ID
        obj.Proc_Total_NR = Me.Proc_Total_NR
        obj.Reg_Bal_Batch_Setup_ID = Me.Reg_Bal_Batch_Setup_ID
        obj.Creat_BY = Me.Creat_BY
        obj.Creat_DT = Me.Creat_DT
        obj.Mod_BY = Me.Mod_BY
        obj.Mod_DT = Me.Mod_DT
        obj.Batch_Total_NR = Me.Batch_Total_NR
        obj.Name_TX = Me.Name_TX
        obj.Url_TX = Me.Url_TX
        obj.Order_NR = Me.Order_NR
        obj.Desc_TX = Me.Desc_TX
        obj.Batch_Dt = Me.Batch_Dt
        obj.Completed_YN = Me.Completed_YN
        ' Because the clone starts from LoadNew's state and the setters skip empty strings, a
        ' source string of "" or Nothing leaves the clone's field at whatever LoadNew set.
        Return obj
    End Function

End Class
