''' <summary>
''' Holds one kit line as an editable business object whose nineteen columns are each kept in three
''' copies: the current values, a BeginEdit snapshot and an AcceptChanges baseline. Data usually
''' enters through LoadDataFromDto, which sets each property between StartDataLoad and EndDataLoad
''' and then, by default, calls AcceptChanges so the Original* properties match what was loaded.
''' Edits go through the property setters, which call NotifyPropertyChanged only when a value really
''' changes. BeginEdit and CancelEdit give a single level of undo, and CancelEdit also drops a kit
''' flagged as new from its ParentList. GetDto copies the current values into a fresh dtoKit with an
''' inserted or changed flag, and GetClone builds a detached copy with a new DtoGUID.
''' </summary>
Public Class Kit
    Inherits GalriVik.BaseBizDataObject


#Region " Member Variables "

    ''' <summary>
    ''' Identity copied to and from the dto's DtoGUID so a dto returned by GetDto can be matched
    ''' back to this object; GetClone gives its copy a fresh value rather than sharing this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The dto most recently passed to LoadDataFromDto or built by GetDto; GetDto replaces it with
    ''' a new instance on every call rather than refilling the loaded one.
    ''' </summary>
    Private m_Dto As PosCommon.dtoKit

    ''' <summary>
    ''' Current values, read and written through the public properties; these are what GetDto and
    ''' GetClone copy out.
    ''' </summary>
    Private m_Kit_ID? As Decimal
    Private m_Item_ID? As Decimal
    Private m_Kit_Item_ID? As Decimal
    Private m_Qty_NR? As Decimal
    Private m_Creat_DT? As DateTime
    Private m_Creat_BY As String
    Private m_Mod_DT? As DateTime
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Name_TX As String
    Private m_ItemNum As String
    Private m_Base_Name_TX As String
    Private m_BaseItemNum As String
    Private m_Kit_Target_Margin_NR? As Decimal
    Private m_Reg_Price_NR? As Decimal
    Private m_Invoice_Dtl_ID? As Decimal
    Private m_Reg_Kit_Dtl_Price_NR? As Decimal
    Private m_Ext_Price_NR? As Decimal
    Private m_Cost_NR? As Decimal

    ''' <summary>
    ''' Snapshot taken by BeginEdit and written back by CancelEdit; outside an edit these still hold
    ''' whatever the last BeginEdit captured and are not read.
    ''' </summary>
    Private m_OldKit_ID? As Decimal
    Private m_OldItem_ID? As Decimal
    Private m_OldKit_Item_ID? As Decimal
    Private m_OldQty_NR? As Decimal
    Private m_OldCreat_DT? As DateTime
    Private m_OldCreat_BY As String
    Private m_OldMod_DT? As DateTime
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldName_TX As String
    Private m_OldItemNum As String
    Private m_OldBase_Name_TX As String
    Private m_OldBaseItemNum As String
    Private m_OldKit_Target_Margin_NR? As Decimal
    Private m_OldReg_Price_NR? As Decimal
    Private m_OldInvoice_Dtl_ID? As Decimal
    Private m_OldReg_Kit_Dtl_Price_NR? As Decimal
    Private m_OldExt_Price_NR? As Decimal
    Private m_OldCost_NR? As Decimal

    ''' <summary>
    ''' Baseline written by AcceptChanges and exposed through the Original* properties; on an object
    ''' built by the field-by-field constructor these stay Nothing until AcceptChanges runs, for
    ''' example through LoadDataFromDto with Accept left True.
    ''' </summary>
    Private m_OrgKit_ID? As Decimal
    Private m_OrgItem_ID? As Decimal
    Private m_OrgKit_Item_ID? As Decimal
    Private m_OrgQty_NR? As Decimal
    Private m_OrgCreat_DT? As DateTime
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT? As DateTime
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgName_TX As String
    Private m_OrgItemNum As String
    Private m_OrgBase_Name_TX As String
    Private m_OrgBaseItemNum As String
    Private m_OrgKit_Target_Margin_NR? As Decimal
    Private m_OrgReg_Price_NR? As Decimal
    Private m_OrgInvoice_Dtl_ID? As Decimal
    Private m_OrgReg_Kit_Dtl_Price_NR? As Decimal
    Private m_OrgExt_Price_NR? As Decimal
    Private m_OrgCost_NR? As Decimal


#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Assigns through the property rather than the field, so setting "Y" raises the Activ_YN
    ''' notification whenever the field was empty or held a different value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Me.Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Quantity times unit cost, or 0 when either is Nothing or zero; for example Qty_NR 3 and
    ''' Cost_NR 2.50 give 7.50, while Qty_NR 3 with Cost_NR Nothing gives 0 instead of failing.
    ''' </summary>
    Public ReadOnly Property ExtCost() As Decimal
        Get
            Dim _ReturnValue As Decimal = 0
            ' Comparing a Decimal? that is Nothing with 0 yields Nothing, which If treats as
            ' False, so a missing quantity or cost falls through to the 0 return and the multiply
            ' is never reached with an empty operand.
            If Me.Qty_NR <> 0 AndAlso Me.Cost_NR <> 0 Then
                Return Me.Qty_NR * Me.Cost_NR
            End If
            Return _ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Same shape as ExtCost but on Reg_Price_NR: Qty_NR 2 and Reg_Price_NR 19.99 give 39.98, and
    ''' Nothing or zero on either side gives 0; it does not read Ext_Price_NR or
    ''' Reg_Kit_Dtl_Price_NR.
    ''' </summary>
    Public ReadOnly Property ExtRegPrice() As Decimal
        Get
            Dim _ReturnValue As Decimal = 0
            If Me.Qty_NR <> 0 AndAlso Me.Reg_Price_NR <> 0 Then
                Return Me.Qty_NR * Me.Reg_Price_NR
            End If
            Return _ReturnValue
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        ' Goes through the base LoadNew path, which the field-by-field constructor below never
        ' calls.
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly and bypasses the setters, so no change notifications fire;
    ''' neither LoadNew nor AcceptChanges runs here, so the Original* properties stay Nothing and
    ''' the BeginEdit snapshot is empty.
    ''' </summary>
    Public Sub New(ByVal nKit_ID As Decimal?, _
                    ByVal nItem_ID As Decimal?, _
                    ByVal nKit_Item_ID As Decimal?, _
                    ByVal nQty_NR As Decimal?, _
                    ByVal nCreat_DT As DateTime?, _
                    ByVal nCreat_BY As String, _
                    ByVal nMod_DT As DateTime?, _
                    ByVal nMod_BY As String, _
                    ByVal nActiv_YN As String, _
                    ByVal nName_TX As String, _
                    ByVal nItemNum As String, _
                    ByVal nBase_Name_TX As String, _
                    ByVal nBaseItemNum As String, _
                    ByVal nKit_Target_Margin_NR As Decimal?, _
                    ByVal nReg_Price_NR As Decimal?, _
                    ByVal nInvoice_Dtl_ID As Decimal?, _
                    ByVal nReg_Kit_Dtl_Price_NR As Decimal?, _
                    ByVal nExt_Price_NR As Decimal?, _
                    ByVal nCost_NR As Decimal?)
        MyBase.New()
        ' Load Data
        m_Kit_ID = nKit_ID
        m_Item_ID = nItem_ID
        m_Kit_Item_ID = nKit_Item_ID
        m_Qty_NR = nQty_NR
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Name_TX = nName_TX
        m_ItemNum = nItemNum
        m_Base_Name_TX = nBase_Name_TX
        m_BaseItemNum = nBaseItemNum
        m_Kit_Target_Margin_NR = nKit_Target_Margin_NR
        m_Reg_Price_NR = nReg_Price_NR
        m_Invoice_Dtl_ID = nInvoice_Dtl_ID
        m_Reg_Kit_Dtl_Price_NR = nReg_Kit_Dtl_Price_NR
        m_Ext_Price_NR = nExt_Price_NR
        m_Cost_NR = nCost_NR
    End Sub

    ''' <summary>
    ''' Back-reference to the owning collection; CancelEdit uses it to take a kit flagged as new out
    ''' of that collection. Declared Friend so code elsewhere in this assembly can assign it without
    ''' going through the property.
    ''' </summary>
    Friend m_ParentList As KitCollection
    Public Property ParentList() As KitCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal value As KitCollection)
            Me.m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org baseline and only then hands over to the base class,
    ''' so after this call each Original* property reports the value just accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgKit_ID = Me.m_Kit_ID
        Me.m_OrgItem_ID = Me.m_Item_ID
        Me.m_OrgKit_Item_ID = Me.m_Kit_Item_ID
        Me.m_OrgQty_NR = Me.m_Qty_NR
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgItemNum = Me.m_ItemNum
        Me.m_OrgBase_Name_TX = Me.m_Base_Name_TX
        Me.m_OrgBaseItemNum = Me.m_BaseItemNum
        Me.m_OrgKit_Target_Margin_NR = Me.m_Kit_Target_Margin_NR
        Me.m_OrgReg_Price_NR = Me.m_Reg_Price_NR
        Me.m_OrgInvoice_Dtl_ID = Me.m_Invoice_Dtl_ID
        Me.m_OrgReg_Kit_Dtl_Price_NR = Me.m_Reg_Kit_Dtl_Price_NR
        Me.m_OrgExt_Price_NR = Me.m_Ext_Price_NR
        Me.m_OrgCost_NR = Me.m_Cost_NR
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Snapshots only when no edit is open, so repeated BeginEdit calls keep the first snapshot and
    ''' CancelEdit rolls back to the state before the first call, not the latest one.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Me.m_Editing = False Then
            m_OldKit_ID = m_Kit_ID
            m_OldItem_ID = m_Item_ID
            m_OldKit_Item_ID = m_Kit_Item_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldName_TX = m_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldBase_Name_TX = m_Base_Name_TX
            m_OldBaseItemNum = m_BaseItemNum
            m_OldKit_Target_Margin_NR = m_Kit_Target_Margin_NR
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldInvoice_Dtl_ID = m_Invoice_Dtl_ID
            m_OldReg_Kit_Dtl_Price_NR = m_Reg_Kit_Dtl_Price_NR
            m_OldExt_Price_NR = m_Ext_Price_NR
            m_OldCost_NR = m_Cost_NR
        End If
        Me.m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            ' Restores the fields directly, bypassing the setters, so no NotifyPropertyChanged
            ' calls are made for the rolled-back values.
            m_Kit_ID = m_OldKit_ID
            m_Item_ID = m_OldItem_ID
            m_Kit_Item_ID = m_OldKit_Item_ID
            m_Qty_NR = m_OldQty_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Name_TX = m_OldName_TX
            m_ItemNum = m_OldItemNum
            m_Base_Name_TX = m_OldBase_Name_TX
            m_BaseItemNum = m_OldBaseItemNum
            m_Kit_Target_Margin_NR = m_OldKit_Target_Margin_NR
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Invoice_Dtl_ID = m_OldInvoice_Dtl_ID
            m_Reg_Kit_Dtl_Price_NR = m_OldReg_Kit_Dtl_Price_NR
            m_Ext_Price_NR = m_OldExt_Price_NR
            m_Cost_NR = m_OldCost_NR
        End If
        ' Runs even when no edit was open: a kit flagged as new that sits in a parent list is
        ' removed from it on cancel. The non-short-circuit And evaluates both sides, which is
        ' harmless because neither side can throw.
        If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        ' Cleared last so the next BeginEdit takes a fresh snapshot instead of keeping this one.
        m_Editing = False
    End Sub
#End Region
#Region " Public Properties "
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Every nullable setter here follows one pattern: it stores the value and calls
    ''' NotifyPropertyChanged only for Nothing to a value, a value to Nothing, or two different
    ''' values. For example 5 over 6 stores and raises "Kit_ID", while 5 over 5 or Nothing over
    ''' Nothing does nothing.
    ''' </summary>
    Public Property Kit_ID() As Decimal?
        Get
            ' The explicit Nothing check gives the same result as returning the field itself.
            If Not Me.m_Kit_ID.HasValue Then
                return Nothing
            End If
            return Me.m_Kit_ID.Value
        End Get
        Set(ByVal value? As Decimal)

            ' The first two branches cover the cases where exactly one side is Nothing, so the
            ' third can compare values knowing both are present.
            If value.HasValue And Not Me.m_Kit_ID.HasValue Then
                Me.m_Kit_ID = value
                NotifyPropertyChanged("Kit_ID")
            ElseIf Me.m_Kit_ID.HasValue And Not value.HasValue Then
                Me.m_Kit_ID = value
                NotifyPropertyChanged("Kit_ID")
            ElseIf (value.HasValue AndAlso Me.m_Kit_ID.HasValue) AndAlso Not value.Equals(Me.m_Kit_ID) Then
                Me.m_Kit_ID = value
                NotifyPropertyChanged("Kit_ID")
            End If


        End Set
    End Property
    Public Property Item_ID() As Decimal?
        Get
            If Not Me.m_Item_ID.HasValue Then
                return Nothing
            End If
            return Me.m_Item_ID.Value
        End Get
        Set(ByVal value? As Decimal)

            If value.HasValue And Not Me.m_Item_ID.HasValue Then
                Me.m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Me.m_Item_ID.HasValue And Not value.HasValue Then
                Me.m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (value.HasValue AndAlso Me.m_Item_ID.HasValue) AndAlso Not value.Equals(Me.m_Item_ID) Then
                Me.m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If


        End Set
    End Property
    Public Property Kit_Item_ID() As Decimal?
        Get
            If Not Me.m_Kit_Item_ID.HasValue Then
                return Nothing
            End If
            return Me.m_Kit_Item_ID.Value
        End Get
        Set(ByVal value? As Decimal)

            If value.HasValue And Not Me.m_Kit_Item_ID.HasValue Then
                Me.m_Kit_Item_ID = value
                NotifyPropertyChanged("Kit_Item_ID")
            ElseIf Me.m_Kit_Item_ID.HasValue And Not value.HasValue Then
                Me.m_Kit_Item_ID = value
                NotifyPropertyChanged("Kit_Item_ID")
            ElseIf (value.HasValue AndAlso Me.m_Kit_Item_ID.HasValue) AndAlso Not value.Equals(Me.m_Kit_Item_ID) Then
                Me.m_Kit_Item_ID = value
                NotifyPropertyChanged("Kit_Item_ID")
            End If


        End Set
    End Property
    ''' <summary>
    ''' Read by both ExtCost and ExtRegPrice, yet this setter raises only "Qty_NR"; listeners
    ''' showing those derived totals must re-read them when this notification arrives.
    ''' </summary>
    Public Property Qty_NR() As Decimal?
        Get
            If Not Me.m_Qty_NR.HasValue Then
                return Nothing
            End If
            return Me.m_Qty_NR.Value
        End Get
        Set(ByVal value? As Decimal)

            If value.HasValue And Not Me.m_Qty_NR.HasValue Then
                Me.m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Me.m_Qty_NR.HasValue And Not value.HasValue Then
                Me.m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf (value.HasValue AndAlso Me.m_Qty_NR.HasValue) AndAlso Not value.Equals(Me.m_Qty_NR) Then
                Me.m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            End If


        End Set
    End Property
    Public Property Creat_DT() As DateTime?
        Get
            If Not Me.m_Creat_DT.HasValue Then
                return Nothing
            End If
            return Me.m_Creat_DT.Value
        End Get
        Set(ByVal value? As DateTime)

            If value.HasValue And Not Me.m_Creat_DT.HasValue Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not value.HasValue Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue AndAlso Me.m_Creat_DT.HasValue) AndAlso Not value.Equals(Me.m_Creat_DT) Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If


        End Set
    End Property
    ''' <summary>
    ''' String setters treat Nothing and the empty string as one value: assigning "" over Nothing,
    ''' or Nothing over "", matches no branch and leaves the field unchanged with no notification.
    ''' Non-empty values are compared with String.Equals, so case matters and "abc" over "ABC" is
    ''' stored and notified.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(value) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY)) AndAlso Not value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As DateTime?
        Get
            If Not Me.m_Mod_DT.HasValue Then
                return Nothing
            End If
            return Me.m_Mod_DT.Value
        End Get
        Set(ByVal value? As DateTime)

            If value.HasValue And Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not value.HasValue Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue AndAlso Me.m_Mod_DT.HasValue) AndAlso Not value.Equals(Me.m_Mod_DT) Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If


        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(value) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY)) AndAlso Not value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as plain text with no check that it is "Y" or "N"; any non-empty string, including
    ''' lowercase, is accepted.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(value) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN)) AndAlso Not value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX)) AndAlso Not value.Equals(Me.m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property ItemNum() As String
        Get
            Return Me.m_ItemNum
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_ItemNum) Then
                Me.m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(Me.m_ItemNum) And String.IsNullOrEmpty(value) Then
                Me.m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_ItemNum)) AndAlso Not value.Equals(Me.m_ItemNum) Then
                Me.m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property
    Public Property Base_Name_TX() As String
        Get
            Return Me.m_Base_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Base_Name_TX) Then
                Me.m_Base_Name_TX = value
                NotifyPropertyChanged("Base_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Base_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Base_Name_TX = value
                NotifyPropertyChanged("Base_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Base_Name_TX)) AndAlso Not value.Equals(Me.m_Base_Name_TX) Then
                Me.m_Base_Name_TX = value
                NotifyPropertyChanged("Base_Name_TX")
            End If
        End Set
    End Property
    Public Property BaseItemNum() As String
        Get
            Return Me.m_BaseItemNum
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_BaseItemNum) Then
                Me.m_BaseItemNum = value
                NotifyPropertyChanged("BaseItemNum")
            ElseIf Not String.IsNullOrEmpty(Me.m_BaseItemNum) And String.IsNullOrEmpty(value) Then
                Me.m_BaseItemNum = value
                NotifyPropertyChanged("BaseItemNum")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_BaseItemNum)) AndAlso Not value.Equals(Me.m_BaseItemNum) Then
                Me.m_BaseItemNum = value
                NotifyPropertyChanged("BaseItemNum")
            End If
        End Set
    End Property
    Public Property Kit_Target_Margin_NR() As Decimal?
        Get
            If Not Me.m_Kit_Target_Margin_NR.HasValue Then
                return Nothing
            End If
            return Me.m_Kit_Target_Margin_NR.Value
        End Get
        Set(ByVal value? As Decimal)

            If value.HasValue And Not Me.m_Kit_Target_Margin_NR.HasValue Then
                Me.m_Kit_Target_Margin_NR = value
                NotifyPropertyChanged("Kit_Target_Margin_NR")
            ElseIf Me.m_Kit_Target_Margin_NR.HasValue And Not value.HasValue Then
                Me.m_Kit_Target_Margin_NR = value
                NotifyPropertyChanged("Kit_Target_Margin_NR")
            ElseIf (value.HasValue AndAlso Me.m_Kit_Target_Margin_NR.HasValue) AndAlso Not value.Equals(Me.m_Kit_Target_Margin_NR) Then
                Me.m_Kit_Target_Margin_NR = value
                NotifyPropertyChanged("Kit_Target_Margin_NR")
            End If


        End Set
    End Property
    ''' <summary>
    ''' Feeds ExtRegPrice, but only "Reg_Price_NR" is notified on change.
    ''' </summary>
    Public Property Reg_Price_NR() As Decimal?
        Get
            If Not Me.m_Reg_Price_NR.HasValue Then
                return Nothing
            End If
            return Me.m_Reg_Price_NR.Value
        End Get
        Set(ByVal value? As Decimal)

            If value.HasValue And Not Me.m_Reg_Price_NR.HasValue Then
                Me.m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf Me.m_Reg_Price_NR.HasValue And Not value.HasValue Then
                Me.m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (value.HasValue AndAlso Me.m_Reg_Price_NR.HasValue) AndAlso Not value.Equals(Me.m_Reg_Price_NR) Then
                Me.m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            End If


        End Set
    End Property
    Public Property Invoice_Dtl_ID() As Decimal?
        Get
            If Not Me.m_Invoice_Dtl_ID.HasValue Then
                return Nothing
            End If
            return Me.m_Invoice_Dtl_ID.Value
        End Get
        Set(ByVal value? As Decimal)

            If value.HasValue And Not Me.m_Invoice_Dtl_ID.HasValue Then
                Me.m_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf Me.m_Invoice_Dtl_ID.HasValue And Not value.HasValue Then
                Me.m_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf (value.HasValue AndAlso Me.m_Invoice_Dtl_ID.HasValue) AndAlso Not value.Equals(Me.m_Invoice_Dtl_ID) Then
                Me.m_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            End If


        End Set
    End Property
    Public Property Reg_Kit_Dtl_Price_NR() As Decimal?
        Get
            If Not Me.m_Reg_Kit_Dtl_Price_NR.HasValue Then
                return Nothing
            End If
            return Me.m_Reg_Kit_Dtl_Price_NR.Value
        End Get
        Set(ByVal value? As Decimal)

            If value.HasValue And Not Me.m_Reg_Kit_Dtl_Price_NR.HasValue Then
                Me.m_Reg_Kit_Dtl_Price_NR = value
                NotifyPropertyChanged("Reg_Kit_Dtl_Price_NR")
            ElseIf Me.m_Reg_Kit_Dtl_Price_NR.HasValue And Not value.HasValue Then
                Me.m_Reg_Kit_Dtl_Price_NR = value
                NotifyPropertyChanged("Reg_Kit_Dtl_Price_NR")
            ElseIf (value.HasValue AndAlso Me.m_Reg_Kit_Dtl_Price_NR.HasValue) AndAlso Not value.Equals(Me.m_Reg_Kit_Dtl_Price_NR) Then
                Me.m_Reg_Kit_Dtl_Price_NR = value
                NotifyPropertyChanged("Reg_Kit_Dtl_Price_NR")
            End If


        End Set
    End Property
    ''' <summary>
    ''' Stored exactly as given; nothing in this class computes it from a quantity and a price, so
    ''' it can differ from ExtRegPrice.
    ''' </summary>
    Public Property Ext_Price_NR() As Decimal?
        Get
            If Not Me.m_Ext_Price_NR.HasValue Then
                return Nothing
            End If
            return Me.m_Ext_Price_NR.Value
        End Get
        Set(ByVal value? As Decimal)

            If value.HasValue And Not Me.m_Ext_Price_NR.HasValue Then
                Me.m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf Me.m_Ext_Price_NR.HasValue And Not value.HasValue Then
                Me.m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf (value.HasValue AndAlso Me.m_Ext_Price_NR.HasValue) AndAlso Not value.Equals(Me.m_Ext_Price_NR) Then
                Me.m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            End If


        End Set
    End Property
    ''' <summary>
    ''' Feeds ExtCost, but only "Cost_NR" is notified on change.
    ''' </summary>
    Public Property Cost_NR() As Decimal?
        Get
            If Not Me.m_Cost_NR.HasValue Then
                return Nothing
            End If
            return Me.m_Cost_NR.Value
        End Get
        Set(ByVal value? As Decimal)

            If value.HasValue And Not Me.m_Cost_NR.HasValue Then
                Me.m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Me.m_Cost_NR.HasValue And Not value.HasValue Then
                Me.m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf (value.HasValue AndAlso Me.m_Cost_NR.HasValue) AndAlso Not value.Equals(Me.m_Cost_NR) Then
                Me.m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            End If


        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the AcceptChanges baseline, not the BeginEdit snapshot;
    ''' comparing them with the current properties shows what changed since the last accept, and
    ''' they are Nothing until an accept has run.
    ''' </summary>
    Public ReadOnly Property OriginalKit_ID() As Decimal?
        Get
            Return Me.m_OrgKit_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return Me.m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalKit_Item_ID() As Decimal?
        Get
            Return Me.m_OrgKit_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalQty_NR() As Decimal?
        Get
            Return Me.m_OrgQty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As DateTime?
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItemNum As String
        Get
            Return Me.m_OrgItemNum
        End Get
    End Property
    Public ReadOnly Property OriginalBase_Name_TX As String
        Get
            Return Me.m_OrgBase_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBaseItemNum As String
        Get
            Return Me.m_OrgBaseItemNum
        End Get
    End Property
    Public ReadOnly Property OriginalKit_Target_Margin_NR() As Decimal?
        Get
            Return Me.m_OrgKit_Target_Margin_NR
        End Get
    End Property
    Public ReadOnly Property OriginalReg_Price_NR() As Decimal?
        Get
            Return Me.m_OrgReg_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalInvoice_Dtl_ID() As Decimal?
        Get
            Return Me.m_OrgInvoice_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalReg_Kit_Dtl_Price_NR() As Decimal?
        Get
            Return Me.m_OrgReg_Kit_Dtl_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalExt_Price_NR() As Decimal?
        Get
            Return Me.m_OrgExt_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR() As Decimal?
        Get
            Return Me.m_OrgCost_NR
        End Get
    End Property
#End Region

#Region " Specialized Properties "
    ''' <summary>
    ''' Returns the Decimal? boxed as Object; a Kit_ID with no value boxes to Nothing, so a kit not
    ''' yet given a key reports a Nothing primary key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Kit_ID
        End Get
    End Property
#End Region

#Region " Public Method Overrides "

#Region "   LoadFromDto "
    ''' <summary>
    ''' Loads and accepts in one step, so afterwards the Original* values equal the loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoKit)
        Me.LoadDataFromDto(dto, True)
    End Sub
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoKit, ByVal Accept As Boolean)

        ' StartDataLoad and EndDataLoad bracket the assignments for the base class; the setters
        ' between them still run their change checks and notification calls.
        MyBase.StartDataLoad()

        ' Keeps a reference to the caller's dto, not a copy.
        Me.m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' Assigned through the properties, so the string rule applies on load: a dto value of ""
        ' does not clear a field that is Nothing, and Nothing does not clear a field that is "".
        Me.Kit_ID = dto.Kit_ID
        Me.Item_ID = dto.Item_ID
        Me.Kit_Item_ID = dto.Kit_Item_ID
        Me.Qty_NR = dto.Qty_NR
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Name_TX = dto.Name_TX
        Me.ItemNum = dto.ItemNum
        Me.Base_Name_TX = dto.Base_Name_TX
        Me.BaseItemNum = dto.BaseItemNum
        Me.Kit_Target_Margin_NR = dto.Kit_Target_Margin_NR
        Me.Reg_Price_NR = dto.Reg_Price_NR
        Me.Invoice_Dtl_ID = dto.Invoice_Dtl_ID
        Me.Reg_Kit_Dtl_Price_NR = dto.Reg_Kit_Dtl_Price_NR
        Me.Ext_Price_NR = dto.Ext_Price_NR
        Me.Cost_NR = dto.Cost_NR

        MyBase.EndDataLoad()
        ' With Accept False the loaded values stay pending and the Original* values keep the
        ' previous baseline, so a reload can be compared with what was there before.
        If Accept Then Me.AcceptChanges()
        ' Child dtos are handled after the accept, so this kit's baseline is already set when the
        ' children are loaded.
        Me.LoadDataInChildDtos()
    End Sub
#End Region

#Region "   GetDto "
    ''' <summary>
    ''' Builds a new dtoKit from the current property values on every call; the new instance also
    ''' replaces m_Dto.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoKit

        Me.m_Dto = New PosCommon.dtoKit
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an inserted kit sends only IsInserted, never both flags,
        ' and a kit with neither condition sends neither flag.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf HasChanges Then
            Me.m_Dto.HasChanges = True
        End If


        Me.m_Dto.Kit_ID = Me.Kit_ID
        Me.m_Dto.Item_ID = Me.Item_ID
        Me.m_Dto.Kit_Item_ID = Me.Kit_Item_ID
        Me.m_Dto.Qty_NR = Me.Qty_NR
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.Name_TX = Me.Name_TX
        Me.m_Dto.ItemNum = Me.ItemNum
        Me.m_Dto.Base_Name_TX = Me.Base_Name_TX
        Me.m_Dto.BaseItemNum = Me.BaseItemNum
        Me.m_Dto.Kit_Target_Margin_NR = Me.Kit_Target_Margin_NR
        Me.m_Dto.Reg_Price_NR = Me.Reg_Price_NR
        Me.m_Dto.Invoice_Dtl_ID = Me.Invoice_Dtl_ID
        Me.m_Dto.Reg_Kit_Dtl_Price_NR = Me.Reg_Kit_Dtl_Price_NR
        Me.m_Dto.Ext_Price_NR = Me.Ext_Price_NR
        Me.m_Dto.Cost_NR = Me.Cost_NR

        ' Runs after the column values are filled and m_Dto already points at the new dto, so the
        ' child-dto step works on the dto being returned.
        Me.GetChildDtos()

        Return Me.m_Dto
    End Function
#End Region

#Region " GetClone "
    Public Function GetClone() As Kit
        ' The default constructor runs LoadNew first; each value is then copied through the
        ' setters, so the clone raises its own change notifications.
        Dim clonedObject As New Kit()
        With clonedObject
            ' A new GUID keeps the clone's dto identity apart from the source's, while Kit_ID is
            ' copied as is, so both objects carry the same key until the caller changes it.
            .DtoGUID = System.Guid.NewGuid()
            .Kit_ID = Me.Kit_ID
            .Item_ID = Me.Item_ID
            .Kit_Item_ID = Me.Kit_Item_ID
            .Qty_NR = Me.Qty_NR
            .Creat_DT = Me.Creat_DT
            .Creat_BY = Me.Creat_BY
            .Mod_DT = Me.Mod_DT
            .Mod_BY = Me.Mod_BY
            .Activ_YN = Me.Activ_YN
            .Name_TX = Me.Name_TX
            .ItemNum = Me.ItemNum
            .Base_Name_TX = Me.Base_Name_TX
            .BaseItemNum = Me.BaseItemNum
            .Kit_Target_Margin_NR = Me.Kit_Target_Margin_NR
            .Reg_Price_NR = Me.Reg_Price_NR
            .Invoice_Dtl_ID = Me.Invoice_Dtl_ID
            .Reg_Kit_Dtl_Price_NR = Me.Reg_Kit_Dtl_Price_NR
            .Ext_Price_NR = Me.Ext_Price_NR
            .Cost_NR = Me.Cost_NR
        End With

        ' ParentList, IsDeleted, m_Dto and the Old and Org snapshots are not copied from the
        ' source; the clone keeps whatever LoadNew and the setters left in them.
        Return clonedObject
    End Function
#End Region

#End Region
End Class
