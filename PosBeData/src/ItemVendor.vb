Option Strict On
Imports System

Imports GalriVik
Imports PosCommon

#Region "    ItemVendor Object."

''' <summary>
''' ItemVendor Class.
''' </summary>
Public Class ItemVendor
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Each value is kept in three copies: the current fields, the Old fields that BeginEdit fills
    ''' for CancelEdit, and the Org fields that AcceptChanges fills for the Original properties. A
    ''' new value must be added to all three sets. It must also go into the full constructor, a
    ''' property, LoadDataFromDto, GetDto and GetClone, or it will be silently dropped on one of
    ''' those paths.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_Dto As dtoItemVendor
    Private m_Part_ID As Nullable(Of Decimal)
    Private m_VendorPartNo As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Min_Qty_NR As Nullable(Of Decimal)
    Private m_Order_Qty_NR As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Order_YN As String
    Private m_Order_Item_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_UPC_TX As String
    Private m_Color As String
    Private m_Unit_Name_TX As String
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Mfg_Name_TX As String
    Private m_PLU_TX As String
    Private m_CategoryName_TX As String
    Private m_Dept_Name_TX As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept_Num_ID As Nullable(Of Decimal)
    Private m_Default_Vendor_YN As String
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' Old fields are written only by BeginEdit and read only by CancelEdit. Nothing else in this
    ''' class exposes them.
    ''' </summary>
    Private m_OldPart_ID As Nullable(Of Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldMin_Qty_NR As Nullable(Of Decimal)
    Private m_OldOrder_Qty_NR As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldOrder_YN As String
    Private m_OldOrder_Item_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldColor_ID As Nullable(Of Decimal)
    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OldUPC_TX As String
    Private m_OldColor As String
    Private m_OldUnit_Name_TX As String
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OldMfg_Name_TX As String
    Private m_OldPLU_TX As String
    Private m_OldCategoryName_TX As String
    Private m_OldDept_Name_TX As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDept_Num_ID As Nullable(Of Decimal)
    Private m_OldDefault_Vendor_YN As String
    Private m_OldVendor_Name_TX As String
    ''' <summary>
    ''' Org fields are written only by AcceptChanges and read only by the Original properties. Until
    ''' the first AcceptChanges they are all Nothing.
    ''' </summary>
    Private m_OrgPart_ID As Nullable(Of Decimal)
    Private m_OrgVendorPartNo As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgMin_Qty_NR As Nullable(Of Decimal)
    Private m_OrgOrder_Qty_NR As Nullable(Of Decimal)
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgOrder_YN As String
    Private m_OrgOrder_Item_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgColor_ID As Nullable(Of Decimal)
    Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Private m_OrgUPC_TX As String
    Private m_OrgColor As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Private m_OrgCost_NR As Nullable(Of Decimal)
    Private m_OrgMfg_ID As Nullable(Of Decimal)
    Private m_OrgMfg_Name_TX As String
    Private m_OrgPLU_TX As String
    Private m_OrgCategoryName_TX As String
    Private m_OrgDept_Name_TX As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgDept_Num_ID As Nullable(Of Decimal)
    Private m_OrgDefault_Vendor_YN As String
    Private m_OrgVendor_Name_TX As String
    ''' <summary>
    ''' Friend, so code in the same assembly can set the link without going through ParentList.
    ''' CancelEdit reads it to take new objects out of their collection.
    ''' </summary>
    Friend m_ParentList As ItemVendorCollection

    '''  <summary>
    '''  Constructor.
    '''  </summary>
    '''  <remarks>
    '''  Creates a new objecte setting default values if provided.
    '''  </remarks>
    Public Sub New()
        ' Unlike the full constructor, this one fills in values through LoadNew. Neither
        ' constructor calls AcceptChanges, so the Original values start as Nothing either way.
        MyBase.New()

        'Set Default Property Data Values.
        LoadNew()

    End Sub

    '''  <summary>
    '''  Full Constructor.
    '''  </summary>
    '''  <remarks>
    '''  Creates a new objecte setting default values if provided.
    '''  </remarks>
    Public Sub New(ByVal nPart_ID As Nullable(Of Decimal), ByVal nVendorPartNo As String, ByVal nItem_ID As Nullable(Of Decimal), ByVal nVendor_ID As Nullable(Of Decimal), ByVal nMin_Qty_NR As Nullable(Of Decimal), ByVal nOrder_Qty_NR As Nullable(Of Decimal), ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nOrder_YN As String, ByVal nOrder_Item_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nColor_ID As Nullable(Of Decimal), ByVal nRef_Unit_CD As Nullable(Of Decimal), ByVal nUPC_TX As String, ByVal nColor As String, ByVal nUnit_Name_TX As String, ByVal nAmnt_NR As Nullable(Of Decimal), ByVal nCost_NR As Nullable(Of Decimal), ByVal nMfg_ID As Nullable(Of Decimal), ByVal nMfg_Name_TX As String, ByVal nPLU_TX As String, ByVal nCategoryName_TX As String, ByVal nDept_Name_TX As String, ByVal nDept_ID As Nullable(Of Decimal), ByVal nDept_Num_ID As Nullable(Of Decimal), ByVal nDefault_Vendor_YN As String, ByVal nVendor_Name_TX As String)
        ' Fields are written directly, so the setter rules are skipped. No notifications fire,
        ' Nothing and "" are stored exactly as given, and equal values are not filtered. LoadNew
        ' is not called and AcceptChanges is not called, so every Original value stays Nothing.
        ' DtoGUID and ParentList are left unset.
        MyBase.New()

        'Set Default Property Data Values.
        m_Part_ID = nPart_ID
        m_VendorPartNo = nVendorPartNo
        m_Item_ID = nItem_ID
        m_Vendor_ID = nVendor_ID
        m_Min_Qty_NR = nMin_Qty_NR
        m_Order_Qty_NR = nOrder_Qty_NR
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Order_YN = nOrder_YN
        m_Order_Item_ID = nOrder_Item_ID
        m_Name_TX = nName_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Color_ID = nColor_ID
        m_Ref_Unit_CD = nRef_Unit_CD
        m_UPC_TX = nUPC_TX
        m_Color = nColor
        m_Unit_Name_TX = nUnit_Name_TX
        m_Amnt_NR = nAmnt_NR
        m_Cost_NR = nCost_NR
        m_Mfg_ID = nMfg_ID
        m_Mfg_Name_TX = nMfg_Name_TX
        m_PLU_TX = nPLU_TX
        m_CategoryName_TX = nCategoryName_TX
        m_Dept_Name_TX = nDept_Name_TX
        m_Dept_ID = nDept_ID
        m_Dept_Num_ID = nDept_Num_ID
        m_Default_Vendor_YN = nDefault_Vendor_YN
        m_Vendor_Name_TX = nVendor_Name_TX


    End Sub

    '''  <summary>
    '''  The parent ItemVendorCollection.  If not null then the current object is part of a collection.
    '''  </summary>
    Public Property ParentList() As ItemVendorCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ItemVendorCollection)
            ' Stores the link only. No notification is raised and the object is not removed from a
            ' list it was in before.
            m_ParentList = value


        End Set
    End Property

    '''  <summary>
    '''  Setting the AcceptChanges method of the base data object to store orginal values.
    '''  </summary>
    Public Overrides Sub AcceptChanges()
        ' Copies every current value into the Org fields read by the Original properties. After
        ' this, each Original value equals its current value until the next edit.
        m_OrgPart_ID = m_Part_ID
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgItem_ID = m_Item_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgMin_Qty_NR = m_Min_Qty_NR
        m_OrgOrder_Qty_NR = m_Order_Qty_NR
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgOrder_YN = m_Order_YN
        m_OrgOrder_Item_ID = m_Order_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgColor_ID = m_Color_ID
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgUPC_TX = m_UPC_TX
        m_OrgColor = m_Color
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgMfg_Name_TX = m_Mfg_Name_TX
        m_OrgPLU_TX = m_PLU_TX
        m_OrgCategoryName_TX = m_CategoryName_TX
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept_Num_ID = m_Dept_Num_ID
        m_OrgDefault_Vendor_YN = m_Default_Vendor_YN
        m_OrgVendor_Name_TX = m_Vendor_Name_TX

        ' The local snapshot is complete before the base step runs, so the Org fields are already
        ' current at that point.
        MyBase.AcceptChanges()

    End Sub

    '''  <summary>
    '''  Called by a user interface widget before making batch changes to an object.  Changes are not validated until EndEdit is called.
    '''  </summary>
    Public Overrides Sub BeginEdit()

        ' Make a copy of this object
        If Not m_Editing Then
            ' The snapshot is taken only on the first BeginEdit. Later calls while an edit is open
            ' keep it, so CancelEdit returns to the state before the outermost BeginEdit, not the
            ' latest one.
            m_OldPart_ID = m_Part_ID
            m_OldVendorPartNo = m_VendorPartNo
            m_OldItem_ID = m_Item_ID
            m_OldVendor_ID = m_Vendor_ID
            m_OldMin_Qty_NR = m_Min_Qty_NR
            m_OldOrder_Qty_NR = m_Order_Qty_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldOrder_YN = m_Order_YN
            m_OldOrder_Item_ID = m_Order_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldColor_ID = m_Color_ID
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldUPC_TX = m_UPC_TX
            m_OldColor = m_Color
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldAmnt_NR = m_Amnt_NR
            m_OldCost_NR = m_Cost_NR
            m_OldMfg_ID = m_Mfg_ID
            m_OldMfg_Name_TX = m_Mfg_Name_TX
            m_OldPLU_TX = m_PLU_TX
            m_OldCategoryName_TX = m_CategoryName_TX
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldDept_ID = m_Dept_ID
            m_OldDept_Num_ID = m_Dept_Num_ID
            m_OldDefault_Vendor_YN = m_Default_Vendor_YN
            m_OldVendor_Name_TX = m_Vendor_Name_TX

        End If

        ' The flag is set after the copy, so the check above sees the state from before this call.
        m_Editing = True

    End Sub

    '''  <summary>
    '''  Called by a user interface widget to cancel changes to an object.  This rejects changes made since the object was loaded or the last time AcceptChanges was called.  CancelEdit is also called after the Delete method is called.
    '''  </summary>
    Public Overrides Sub CancelEdit()

        ' The Old fields are only meaningful after a BeginEdit. Without an open edit they may be
        ' stale or never set, so they are restored only while editing.
        If m_Editing Then

            ' The rollback writes the fields directly and bypasses the setters. No property-change
            ' notification is raised for any restored value, so listeners are not told that values
            ' went back.
            m_Part_ID = m_OldPart_ID
            m_VendorPartNo = m_OldVendorPartNo
            m_Item_ID = m_OldItem_ID
            m_Vendor_ID = m_OldVendor_ID
            m_Min_Qty_NR = m_OldMin_Qty_NR
            m_Order_Qty_NR = m_OldOrder_Qty_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Order_YN = m_OldOrder_YN
            m_Order_Item_ID = m_OldOrder_Item_ID
            m_Name_TX = m_OldName_TX
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Color_ID = m_OldColor_ID
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_UPC_TX = m_OldUPC_TX
            m_Color = m_OldColor
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Amnt_NR = m_OldAmnt_NR
            m_Cost_NR = m_OldCost_NR
            m_Mfg_ID = m_OldMfg_ID
            m_Mfg_Name_TX = m_OldMfg_Name_TX
            m_PLU_TX = m_OldPLU_TX
            m_CategoryName_TX = m_OldCategoryName_TX
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Dept_ID = m_OldDept_ID
            m_Dept_Num_ID = m_OldDept_Num_ID
            m_Default_Vendor_YN = m_OldDefault_Vendor_YN
            m_Vendor_Name_TX = m_OldVendor_Name_TX

        End If

        ' This step runs whether or not an edit was open. Any new object that sits in a collection
        ' is therefore removed from it on every CancelEdit, including the one that follows Delete.
        ' Objects that are not new are only rolled back and stay in their list.
        If m_NewObject And m_ParentList IsNot Nothing Then

            'Remove this object from the collection if the parent list has been set.
            m_ParentList.Remove(Me)
        End If


        ' Clearing the flag lets the next BeginEdit take a fresh snapshot instead of reusing this
        ' one.
        m_Editing = False

    End Sub

#Region "    Public Properties."


    ' '  <summary>
    ' '  DtoGUID Property.
    ' '  </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' Unlike the other properties, this setter neither compares nor notifies.
            m_DtoGUID = value
        End Set
    End Property

    ' '  <summary>
    ' '  Part ID Property.
    ' '  </summary>
    Public Property Part_ID() As Nullable(Of Decimal)
        Get
            If m_Part_ID Is Nothing Then
                Return Nothing
            Else
                ' A null field comes back as Nothing and a set field as the same number, so
                ' reading never throws on null.
                Return CType(m_Part_ID.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            ' The three branches store and notify only on a real change: null to a value, a value
            ' to null, or two values that differ. Assigning the value already held does nothing,
            ' so reloading the same data raises no change events. Decimal equality ignores scale:
            ' with 5.0 stored, assigning 5.00 counts as equal and the field keeps 5.0.
            If value IsNot Nothing And m_Part_ID Is Nothing Then

                m_Part_ID = value
                Me.NotifyPropertyChanged("Part_ID")


            ElseIf m_Part_ID IsNot Nothing And value Is Nothing Then

                m_Part_ID = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Part_ID")


            ElseIf value IsNot Nothing AndAlso m_Part_ID IsNot Nothing AndAlso Not value.Equals(m_Part_ID) Then

                m_Part_ID = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Part_ID")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  VendorPartNo Property.
    ' '  </summary>
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal value As String)


            ' String setters treat Nothing and "" as the same value. Moving between the two
            ' neither changes the field nor raises a notification: with the field at Nothing,
            ' assigning "" leaves it Nothing, and the reverse also holds. Any other difference is
            ' stored and notified, because String.Equals compares ordinally. A change in case
            ' alone therefore counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_VendorPartNo) Then

                m_VendorPartNo = value
                Me.NotifyPropertyChanged("VendorPartNo")


            ElseIf Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(value) Then

                m_VendorPartNo = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("VendorPartNo")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso Not value.Equals(m_VendorPartNo) Then

                m_VendorPartNo = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("VendorPartNo")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Item_ID Property.
    ' '  </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Item_ID.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Item_ID Is Nothing Then

                m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")


            ElseIf m_Item_ID IsNot Nothing And value Is Nothing Then

                m_Item_ID = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Item_ID")


            ElseIf value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso Not value.Equals(m_Item_ID) Then

                m_Item_ID = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Item_ID")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Vendor_ID Property.
    ' '  </summary>
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            If m_Vendor_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Vendor_ID.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Vendor_ID Is Nothing Then

                m_Vendor_ID = value
                Me.NotifyPropertyChanged("Vendor_ID")


            ElseIf m_Vendor_ID IsNot Nothing And value Is Nothing Then

                m_Vendor_ID = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Vendor_ID")


            ElseIf value IsNot Nothing AndAlso m_Vendor_ID IsNot Nothing AndAlso Not value.Equals(m_Vendor_ID) Then

                m_Vendor_ID = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Vendor_ID")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Min_Qty_NR Property.
    ' '  </summary>
    Public Property Min_Qty_NR() As Nullable(Of Decimal)
        Get
            If m_Min_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Min_Qty_NR.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            ' Clearing a quantity with Nothing is a change and is notified. Setting 0 where the
            ' field was Nothing is also a change, because zero is a value, not null.
            If value IsNot Nothing And m_Min_Qty_NR Is Nothing Then

                m_Min_Qty_NR = value
                Me.NotifyPropertyChanged("Min_Qty_NR")


            ElseIf m_Min_Qty_NR IsNot Nothing And value Is Nothing Then

                m_Min_Qty_NR = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Min_Qty_NR")


            ElseIf value IsNot Nothing AndAlso m_Min_Qty_NR IsNot Nothing AndAlso Not value.Equals(m_Min_Qty_NR) Then

                m_Min_Qty_NR = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Min_Qty_NR")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Order_Qty_NR Property.
    ' '  </summary>
    Public Property Order_Qty_NR() As Nullable(Of Decimal)
        Get
            If m_Order_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Order_Qty_NR.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Order_Qty_NR Is Nothing Then

                m_Order_Qty_NR = value
                Me.NotifyPropertyChanged("Order_Qty_NR")


            ElseIf m_Order_Qty_NR IsNot Nothing And value Is Nothing Then

                m_Order_Qty_NR = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Order_Qty_NR")


            ElseIf value IsNot Nothing AndAlso m_Order_Qty_NR IsNot Nothing AndAlso Not value.Equals(m_Order_Qty_NR) Then

                m_Order_Qty_NR = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Order_Qty_NR")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Creat_DT Property.
    ' '  </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, Nullable(Of DateTime))
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))


            ' DateTime equality compares ticks only. The same clock time with a different Kind
            ' counts as no change, so the stored Kind is kept and nothing is notified.
            If value IsNot Nothing And m_Creat_DT Is Nothing Then

                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")


            ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then

                m_Creat_DT = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Creat_DT")


            ElseIf value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not value.Equals(m_Creat_DT) Then

                m_Creat_DT = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Creat_DT")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Creat_BY Property.
    ' '  </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then

                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")


            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then

                m_Creat_BY = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Creat_BY")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then

                m_Creat_BY = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Creat_BY")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Mod_DT Property.
    ' '  </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, Nullable(Of DateTime))
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))


            ' Same tick-only comparison as Creat_DT. A later modified time is stored, and
            ' re-setting the same time is ignored.
            If value IsNot Nothing And m_Mod_DT Is Nothing Then

                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")


            ElseIf m_Mod_DT IsNot Nothing And value Is Nothing Then

                m_Mod_DT = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Mod_DT")


            ElseIf value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Not value.Equals(m_Mod_DT) Then

                m_Mod_DT = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Mod_DT")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Mod_BY Property.
    ' '  </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then

                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")


            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then

                m_Mod_BY = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Mod_BY")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then

                m_Mod_BY = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Mod_BY")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Activ_YN Property.
    ' '  </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)


            ' The comparison is case-sensitive: "y" replacing "Y" is stored and notified. Clearing
            ' the flag to "" or Nothing is only seen when the field held a non-empty value.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then

                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")


            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then

                m_Activ_YN = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Activ_YN")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then

                m_Activ_YN = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Activ_YN")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Order_YN Property.
    ' '  </summary>
    Public Property Order_YN() As String
        Get
            Return m_Order_YN
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Order_YN) Then

                m_Order_YN = value
                Me.NotifyPropertyChanged("Order_YN")


            ElseIf Not String.IsNullOrEmpty(m_Order_YN) And String.IsNullOrEmpty(value) Then

                m_Order_YN = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Order_YN")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Order_YN) AndAlso Not value.Equals(m_Order_YN) Then

                m_Order_YN = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Order_YN")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Order_Item_ID Property.
    ' '  </summary>
    Public Property Order_Item_ID() As Nullable(Of Decimal)
        Get
            If m_Order_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Order_Item_ID.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Order_Item_ID Is Nothing Then

                m_Order_Item_ID = value
                Me.NotifyPropertyChanged("Order_Item_ID")


            ElseIf m_Order_Item_ID IsNot Nothing And value Is Nothing Then

                m_Order_Item_ID = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Order_Item_ID")


            ElseIf value IsNot Nothing AndAlso m_Order_Item_ID IsNot Nothing AndAlso Not value.Equals(m_Order_Item_ID) Then

                m_Order_Item_ID = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Order_Item_ID")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Name_TX Property.
    ' '  </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then

                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")


            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then

                m_Name_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Name_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then

                m_Name_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Name_TX")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Style_TX Property.
    ' '  </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then

                m_Style_TX = value
                Me.NotifyPropertyChanged("Style_TX")


            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then

                m_Style_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Style_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX) Then

                m_Style_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Style_TX")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Size_TX Property.
    ' '  </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then

                m_Size_TX = value
                Me.NotifyPropertyChanged("Size_TX")


            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then

                m_Size_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Size_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX) Then

                m_Size_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Size_TX")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Color_ID Property.
    ' '  </summary>
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            If m_Color_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Color_ID.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Color_ID Is Nothing Then

                m_Color_ID = value
                Me.NotifyPropertyChanged("Color_ID")


            ElseIf m_Color_ID IsNot Nothing And value Is Nothing Then

                m_Color_ID = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Color_ID")


            ElseIf value IsNot Nothing AndAlso m_Color_ID IsNot Nothing AndAlso Not value.Equals(m_Color_ID) Then

                m_Color_ID = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Color_ID")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Ref_Unit_CD Property.
    ' '  </summary>
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            If m_Ref_Unit_CD Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Ref_Unit_CD.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Ref_Unit_CD Is Nothing Then

                m_Ref_Unit_CD = value
                Me.NotifyPropertyChanged("Ref_Unit_CD")


            ElseIf m_Ref_Unit_CD IsNot Nothing And value Is Nothing Then

                m_Ref_Unit_CD = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Ref_Unit_CD")


            ElseIf value IsNot Nothing AndAlso m_Ref_Unit_CD IsNot Nothing AndAlso Not value.Equals(m_Ref_Unit_CD) Then

                m_Ref_Unit_CD = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Ref_Unit_CD")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  UPC_TX Property.
    ' '  </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then

                m_UPC_TX = value
                Me.NotifyPropertyChanged("UPC_TX")


            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then

                m_UPC_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("UPC_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX) Then

                m_UPC_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("UPC_TX")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Color Property.
    ' '  </summary>
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color) Then

                m_Color = value
                Me.NotifyPropertyChanged("Color")


            ElseIf Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(value) Then

                m_Color = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Color")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Color) AndAlso Not value.Equals(m_Color) Then

                m_Color = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Color")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Unit_Name_TX Property.
    ' '  </summary>
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then

                m_Unit_Name_TX = value
                Me.NotifyPropertyChanged("Unit_Name_TX")


            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then

                m_Unit_Name_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Unit_Name_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not value.Equals(m_Unit_Name_TX) Then

                m_Unit_Name_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Unit_Name_TX")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Amnt_NR Property.
    ' '  </summary>
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            If m_Amnt_NR Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Amnt_NR.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Amnt_NR Is Nothing Then

                m_Amnt_NR = value
                Me.NotifyPropertyChanged("Amnt_NR")


            ElseIf m_Amnt_NR IsNot Nothing And value Is Nothing Then

                m_Amnt_NR = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Amnt_NR")


            ElseIf value IsNot Nothing AndAlso m_Amnt_NR IsNot Nothing AndAlso Not value.Equals(m_Amnt_NR) Then

                m_Amnt_NR = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Amnt_NR")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Cost_NR Property.
    ' '  </summary>
    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            If m_Cost_NR Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Cost_NR.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            ' Decimal equality ignores trailing zeros. With 12.5 stored, assigning 12.50 changes
            ' nothing, and GetDto then sends 12.5.
            If value IsNot Nothing And m_Cost_NR Is Nothing Then

                m_Cost_NR = value
                Me.NotifyPropertyChanged("Cost_NR")


            ElseIf m_Cost_NR IsNot Nothing And value Is Nothing Then

                m_Cost_NR = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Cost_NR")


            ElseIf value IsNot Nothing AndAlso m_Cost_NR IsNot Nothing AndAlso Not value.Equals(m_Cost_NR) Then

                m_Cost_NR = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Cost_NR")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Mfg_ID Property.
    ' '  </summary>
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            If m_Mfg_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Mfg_ID.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Mfg_ID Is Nothing Then

                m_Mfg_ID = value
                Me.NotifyPropertyChanged("Mfg_ID")


            ElseIf m_Mfg_ID IsNot Nothing And value Is Nothing Then

                m_Mfg_ID = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Mfg_ID")


            ElseIf value IsNot Nothing AndAlso m_Mfg_ID IsNot Nothing AndAlso Not value.Equals(m_Mfg_ID) Then

                m_Mfg_ID = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Mfg_ID")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Mfg_Name_TX Property.
    ' '  </summary>
    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_Name_TX) Then

                m_Mfg_Name_TX = value
                Me.NotifyPropertyChanged("Mfg_Name_TX")


            ElseIf Not String.IsNullOrEmpty(m_Mfg_Name_TX) And String.IsNullOrEmpty(value) Then

                m_Mfg_Name_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Mfg_Name_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Name_TX) AndAlso Not value.Equals(m_Mfg_Name_TX) Then

                m_Mfg_Name_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Mfg_Name_TX")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  PLU_TX Property.
    ' '  </summary>
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PLU_TX) Then

                m_PLU_TX = value
                Me.NotifyPropertyChanged("PLU_TX")


            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(value) Then

                m_PLU_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("PLU_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not value.Equals(m_PLU_TX) Then

                m_PLU_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("PLU_TX")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  CategoryName_TX Property.
    ' '  </summary>
    Public Property CategoryName_TX() As String
        Get
            Return m_CategoryName_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CategoryName_TX) Then

                m_CategoryName_TX = value
                Me.NotifyPropertyChanged("CategoryName_TX")


            ElseIf Not String.IsNullOrEmpty(m_CategoryName_TX) And String.IsNullOrEmpty(value) Then

                m_CategoryName_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("CategoryName_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CategoryName_TX) AndAlso Not value.Equals(m_CategoryName_TX) Then

                m_CategoryName_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("CategoryName_TX")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Dept_Name_TX Property.
    ' '  </summary>
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then

                m_Dept_Name_TX = value
                Me.NotifyPropertyChanged("Dept_Name_TX")


            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(value) Then

                m_Dept_Name_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Dept_Name_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not value.Equals(m_Dept_Name_TX) Then

                m_Dept_Name_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Dept_Name_TX")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Dept_ID Property.
    ' '  </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If m_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Dept_ID.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Dept_ID Is Nothing Then

                m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")


            ElseIf m_Dept_ID IsNot Nothing And value Is Nothing Then

                m_Dept_ID = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Dept_ID")


            ElseIf value IsNot Nothing AndAlso m_Dept_ID IsNot Nothing AndAlso Not value.Equals(m_Dept_ID) Then

                m_Dept_ID = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Dept_ID")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Dept_Num_ID Property.
    ' '  </summary>
    Public Property Dept_Num_ID() As Nullable(Of Decimal)
        Get
            If m_Dept_Num_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Dept_Num_ID.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))


            If value IsNot Nothing And m_Dept_Num_ID Is Nothing Then

                m_Dept_Num_ID = value
                Me.NotifyPropertyChanged("Dept_Num_ID")


            ElseIf m_Dept_Num_ID IsNot Nothing And value Is Nothing Then

                m_Dept_Num_ID = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Dept_Num_ID")


            ElseIf value IsNot Nothing AndAlso m_Dept_Num_ID IsNot Nothing AndAlso Not value.Equals(m_Dept_Num_ID) Then

                m_Dept_Num_ID = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Dept_Num_ID")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Default_Vendor_YN Property.
    ' '  </summary>
    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal value As String)


            ' Same null-or-empty rule as the other strings. A flag set to "" on an object whose
            ' field is Nothing stays Nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_Vendor_YN) Then

                m_Default_Vendor_YN = value
                Me.NotifyPropertyChanged("Default_Vendor_YN")


            ElseIf Not String.IsNullOrEmpty(m_Default_Vendor_YN) And String.IsNullOrEmpty(value) Then

                m_Default_Vendor_YN = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Default_Vendor_YN")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_Vendor_YN) AndAlso Not value.Equals(m_Default_Vendor_YN) Then

                m_Default_Vendor_YN = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Default_Vendor_YN")


            End If


        End Set
    End Property


    ' '  <summary>
    ' '  Vendor_Name_TX Property.
    ' '  </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)


            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then

                m_Vendor_Name_TX = value
                Me.NotifyPropertyChanged("Vendor_Name_TX")


            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then

                m_Vendor_Name_TX = value

                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Vendor_Name_TX")


            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX) Then

                m_Vendor_Name_TX = value
                'Set the property value and add logic to fire property change.
                Me.NotifyPropertyChanged("Vendor_Name_TX")


            End If


        End Set
    End Property

#End Region

#Region "    Public Read-Only Properties."

    ' '  <summary>
    ' '  Original Part_ID Property.
    ' '  </summary>
    Public ReadOnly Property OriginalPart_ID() As Nullable(Of Decimal)
        Get
            ' Original values hold what AcceptChanges last copied, or Nothing before the first
            ' call. Comparing them with the current values shows what changed since the last
            ' accept.
            Return m_OrgPart_ID
        End Get
    End Property

    ' '  <summary>
    ' '  Original VendorPartNo Property.
    ' '  </summary>
    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property

    ' '  <summary>
    ' '  Original Item_ID Property.
    ' '  </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    ' '  <summary>
    ' '  Original Vendor_ID Property.
    ' '  </summary>
    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    ' '  <summary>
    ' '  Original Min_Qty_NR Property.
    ' '  </summary>
    Public ReadOnly Property OriginalMin_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgMin_Qty_NR
        End Get
    End Property

    ' '  <summary>
    ' '  Original Order_Qty_NR Property.
    ' '  </summary>
    Public ReadOnly Property OriginalOrder_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Qty_NR
        End Get
    End Property

    ' '  <summary>
    ' '  Original Creat_DT Property.
    ' '  </summary>
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    ' '  <summary>
    ' '  Original Creat_BY Property.
    ' '  </summary>
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    ' '  <summary>
    ' '  Original Mod_DT Property.
    ' '  </summary>
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    ' '  <summary>
    ' '  Original Mod_BY Property.
    ' '  </summary>
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    ' '  <summary>
    ' '  Original Activ_YN Property.
    ' '  </summary>
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    ' '  <summary>
    ' '  Original Order_YN Property.
    ' '  </summary>
    Public ReadOnly Property OriginalOrder_YN() As String
        Get
            Return m_OrgOrder_YN
        End Get
    End Property

    ' '  <summary>
    ' '  Original Order_Item_ID Property.
    ' '  </summary>
    Public ReadOnly Property OriginalOrder_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Item_ID
        End Get
    End Property

    ' '  <summary>
    ' '  Original Name_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    ' '  <summary>
    ' '  Original Style_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    ' '  <summary>
    ' '  Original Size_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    ' '  <summary>
    ' '  Original Color_ID Property.
    ' '  </summary>
    Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    ' '  <summary>
    ' '  Original Ref_Unit_CD Property.
    ' '  </summary>
    Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    ' '  <summary>
    ' '  Original UPC_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    ' '  <summary>
    ' '  Original Color Property.
    ' '  </summary>
    Public ReadOnly Property OriginalColor() As String
        Get
            Return m_OrgColor
        End Get
    End Property

    ' '  <summary>
    ' '  Original Unit_Name_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property

    ' '  <summary>
    ' '  Original Amnt_NR Property.
    ' '  </summary>
    Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    ' '  <summary>
    ' '  Original Cost_NR Property.
    ' '  </summary>
    Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    ' '  <summary>
    ' '  Original Mfg_ID Property.
    ' '  </summary>
    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    ' '  <summary>
    ' '  Original Mfg_Name_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalMfg_Name_TX() As String
        Get
            Return m_OrgMfg_Name_TX
        End Get
    End Property

    ' '  <summary>
    ' '  Original PLU_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property

    ' '  <summary>
    ' '  Original CategoryName_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalCategoryName_TX() As String
        Get
            Return m_OrgCategoryName_TX
        End Get
    End Property

    ' '  <summary>
    ' '  Original Dept_Name_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property

    ' '  <summary>
    ' '  Original Dept_ID Property.
    ' '  </summary>
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    ' '  <summary>
    ' '  Original Dept_Num_ID Property.
    ' '  </summary>
    Public ReadOnly Property OriginalDept_Num_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_Num_ID
        End Get
    End Property

    ' '  <summary>
    ' '  Original Default_Vendor_YN Property.
    ' '  </summary>
    Public ReadOnly Property OriginalDefault_Vendor_YN() As String
        Get
            Return m_OrgDefault_Vendor_YN
        End Get
    End Property

    ' '  <summary>
    ' '  Original Vendor_Name_TX Property.
    ' '  </summary>
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The key is Part_ID, so it is Nothing until a Part_ID is set or loaded.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Read through the getter, so the key tracks pending edits to Part_ID, not its
            ' Original value.
            Return Me.Part_ID
        End Get
    End Property


    Public Sub LoadDataFromDto(ByVal dto As dtoItemVendor)
        ' Loads and accepts in one step, so the Original values match the dto afterwards.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values pass through the public setters, so the setter rules apply. A field that already
    ''' equals the dto value is left alone and raises no notification. A dto string of "" does not
    ''' replace a Nothing field, or the reverse. dto must not be Nothing: the first member access
    ''' below then throws after StartDataLoad has run, and EndDataLoad is never reached.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoItemVendor, ByVal Accept As Boolean)


        ' Opens the load bracket; every setter call below runs inside it until EndDataLoad.
        MyBase.StartDataLoad()

        ' Holds this dto until the next GetDto, which replaces it with a new instance.
        m_Dto = dto

        ' DtoGUID has no change check and no notification, so it is always overwritten with the
        ' dto's value.
        Me.DtoGUID = dto.DtoGUID

        ' The deleted flag is taken from the dto before any field value is loaded.
        Me.IsDeleted = dto.IsDeleted

        ' PkId follows Part_ID. A dto with Part_ID Nothing clears the key on an object that
        ' already had one.
        Me.Part_ID = dto.Part_ID

        Me.VendorPartNo = dto.VendorPartNo

        Me.Item_ID = dto.Item_ID

        Me.Vendor_ID = dto.Vendor_ID

        Me.Min_Qty_NR = dto.Min_Qty_NR

        Me.Order_Qty_NR = dto.Order_Qty_NR

        Me.Creat_DT = dto.Creat_DT

        Me.Creat_BY = dto.Creat_BY

        Me.Mod_DT = dto.Mod_DT

        Me.Mod_BY = dto.Mod_BY

        Me.Activ_YN = dto.Activ_YN

        Me.Order_YN = dto.Order_YN

        Me.Order_Item_ID = dto.Order_Item_ID

        Me.Name_TX = dto.Name_TX

        Me.Style_TX = dto.Style_TX

        Me.Size_TX = dto.Size_TX

        Me.Color_ID = dto.Color_ID

        Me.Ref_Unit_CD = dto.Ref_Unit_CD

        Me.UPC_TX = dto.UPC_TX

        Me.Color = dto.Color

        Me.Unit_Name_TX = dto.Unit_Name_TX

        Me.Amnt_NR = dto.Amnt_NR

        Me.Cost_NR = dto.Cost_NR

        Me.Mfg_ID = dto.Mfg_ID

        Me.Mfg_Name_TX = dto.Mfg_Name_TX

        Me.PLU_TX = dto.PLU_TX

        Me.CategoryName_TX = dto.CategoryName_TX

        Me.Dept_Name_TX = dto.Dept_Name_TX

        Me.Dept_ID = dto.Dept_ID

        Me.Dept_Num_ID = dto.Dept_Num_ID

        Me.Default_Vendor_YN = dto.Default_Vendor_YN

        Me.Vendor_Name_TX = dto.Vendor_Name_TX


        ' The load bracket closes before AcceptChanges, so acceptance happens outside the load.
        MyBase.EndDataLoad()

        ' With Accept False the loaded values stay pending. The Original values keep whatever the
        ' previous AcceptChanges copied, or Nothing on an object that was never accepted.
        If Accept Then

            Me.AcceptChanges()

        End If


        ' Runs last, after the accept step, whether Accept is True or False.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and replaces the stored one. Changes made to a dto returned
    ''' earlier do not flow back into this object.
    ''' </summary>
    Public Function GetDto() As dtoItemVendor

        ' A new dto is made here; the dto kept from LoadDataFromDto is dropped.
        m_Dto = New dtoItemVendor

        m_Dto.DtoGUID = Me.DtoGUID

        ' Copied as is for every object, whatever the inserted or changed state below.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins over HasChanges. An inserted object that was also edited sends
        ' IsInserted only, and HasChanges stays as the new dto holds it. The deleted flag is
        ' copied above regardless, so a deleted object can also carry IsInserted or HasChanges.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If


        ' Values are read through the current getters, not the Original properties, so pending
        ' edits are included in the dto.
        m_Dto.Part_ID = Me.Part_ID

        m_Dto.VendorPartNo = Me.VendorPartNo

        m_Dto.Item_ID = Me.Item_ID

        m_Dto.Vendor_ID = Me.Vendor_ID

        m_Dto.Min_Qty_NR = Me.Min_Qty_NR

        m_Dto.Order_Qty_NR = Me.Order_Qty_NR

        m_Dto.Creat_DT = Me.Creat_DT

        m_Dto.Creat_BY = Me.Creat_BY

        m_Dto.Mod_DT = Me.Mod_DT

        m_Dto.Mod_BY = Me.Mod_BY

        m_Dto.Activ_YN = Me.Activ_YN

        m_Dto.Order_YN = Me.Order_YN

        m_Dto.Order_Item_ID = Me.Order_Item_ID

        m_Dto.Name_TX = Me.Name_TX

        m_Dto.Style_TX = Me.Style_TX

        m_Dto.Size_TX = Me.Size_TX

        m_Dto.Color_ID = Me.Color_ID

        m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD

        m_Dto.UPC_TX = Me.UPC_TX

        m_Dto.Color = Me.Color

        m_Dto.Unit_Name_TX = Me.Unit_Name_TX

        m_Dto.Amnt_NR = Me.Amnt_NR

        m_Dto.Cost_NR = Me.Cost_NR

        m_Dto.Mfg_ID = Me.Mfg_ID

        m_Dto.Mfg_Name_TX = Me.Mfg_Name_TX

        m_Dto.PLU_TX = Me.PLU_TX

        m_Dto.CategoryName_TX = Me.CategoryName_TX

        m_Dto.Dept_Name_TX = Me.Dept_Name_TX

        m_Dto.Dept_ID = Me.Dept_ID

        m_Dto.Dept_Num_ID = Me.Dept_Num_ID

        m_Dto.Default_Vendor_YN = Me.Default_Vendor_YN

        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX


        ' Children are gathered after this object's own fields are filled, just before the dto is
        ' returned.
        GetChildDtos()

        Return m_Dto

    End Function


    ''' <summary>
    ''' The clone starts from the default constructor, so it gets the LoadNew values and is then
    ''' filled through the setters. Notifications fire on the clone during setup. DtoGUID,
    ''' IsDeleted, ParentList, the edit snapshot and the Original values are not copied, so the
    ''' clone has no originals until AcceptChanges.
    ''' </summary>
    Public Function GetClone() As ItemVendor

        ' Each setter runs against the value LoadNew left. A source string of "" against a Nothing
        ' starting value, or the reverse, is not copied, so the clone can differ from the source
        ' in that way.
        Return New ItemVendor() With {.Part_ID = Me.Part_ID, .VendorPartNo = Me.VendorPartNo, .Item_ID = Me.Item_ID, .Vendor_ID = Me.Vendor_ID, .Min_Qty_NR = Me.Min_Qty_NR, .Order_Qty_NR = Me.Order_Qty_NR, .Creat_DT = Me.Creat_DT, .Creat_BY = Me.Creat_BY, .Mod_DT = Me.Mod_DT, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN, .Order_YN = Me.Order_YN, .Order_Item_ID = Me.Order_Item_ID, .Name_TX = Me.Name_TX, .Style_TX = Me.Style_TX, .Size_TX = Me.Size_TX, .Color_ID = Me.Color_ID, .Ref_Unit_CD = Me.Ref_Unit_CD, .UPC_TX = Me.UPC_TX, .Color = Me.Color, .Unit_Name_TX = Me.Unit_Name_TX, .Amnt_NR = Me.Amnt_NR, .Cost_NR = Me.Cost_NR, .Mfg_ID = Me.Mfg_ID, .Mfg_Name_TX = Me.Mfg_Name_TX, .PLU_TX = Me.PLU_TX, .CategoryName_TX = Me.CategoryName_TX, .Dept_Name_TX = Me.Dept_Name_TX, .Dept_ID = Me.Dept_ID, .Dept_Num_ID = Me.Dept_Num_ID, .Default_Vendor_YN = Me.Default_Vendor_YN, .Vendor_Name_TX = Me.Vendor_Name_TX}
    End Function

End Class

#End Region
