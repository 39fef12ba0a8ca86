' Adds case-based views and a location list to a pick sheet row. Unit counts are divided by
' order_qty_nr to give case counts, and setters multiply back so edits land in Ordered_NR or
' Qty_NR. Every computed property is hidden from designers and property grids by Browsable(False).
' Locations_No_Inventory runs a database query each time it is read.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Partial Class V_InvoicePickSheetReport
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Used to hide the line on Pick Sheets.
    ''' </summary>
    Private m_IsSoldOut As Boolean
    Public Property IsSoldOut() As Boolean
        Get
            Return m_IsSoldOut
        End Get
        Set(ByVal value As Boolean)
            m_IsSoldOut = value
        End Set
    End Property

    <Browsable(False)>
    Public Property OrderUnbound As Decimal
        Get
            ' A missing order_qty_nr makes this comparison Nothing, which If treats as False, so
            ' the result is 0. For example, Ordered_NR 24 with order_qty_nr 6 gives 4.
            If Me.order_qty_nr > 0 Then
                Dim CurrentUnBoundOrder As Decimal = 0
                If Me.Ordered_NR IsNot Nothing Then
                    CurrentUnBoundOrder = Me.Ordered_NR
                End If
                Return CurrentUnBoundOrder / Me.order_qty_nr
            End If
            Return 0
        End Get
        Set(ByVal value As Decimal)
            ' A missing, zero or one-unit multiplier stores the value unchanged as units.
            Dim MultiplierQty As Decimal = 1
            If Me.order_qty_nr IsNot Nothing AndAlso Me.order_qty_nr > 1 Then
                MultiplierQty = Me.order_qty_nr
            End If
            Me.Ordered_NR = value * MultiplierQty
        End Set
    End Property

    <Browsable(False)>
    Public Property PickedCasesUnbound As Decimal
        Get
            ' For example, Qty_NR 30 with order_qty_nr 12 gives 2.5 cases; without a multiplier
            ' above 1, units are returned as they are.
            Dim MultiplierQty As Decimal = 1
            If Me.order_qty_nr IsNot Nothing AndAlso Me.order_qty_nr > 1 Then
                MultiplierQty = Me.order_qty_nr
            End If
            Dim CurrentUnBoundOrder As Decimal = 0
            If Me.Qty_NR IsNot Nothing Then
                CurrentUnBoundOrder = Me.Qty_NR
            End If
            Return CurrentUnBoundOrder / MultiplierQty
        End Get
        Set(ByVal value As Decimal)
            Dim MultiplierQty As Decimal = 1
            If Me.order_qty_nr IsNot Nothing AndAlso Me.order_qty_nr > 1 Then
                MultiplierQty = Me.order_qty_nr
            End If
            Me.Qty_NR = value * MultiplierQty
        End Set
    End Property

    <Browsable(False)>
    Public ReadOnly Property Order_Multiple_Cases As Decimal?
        Get
            ' A missing or non-positive Order_Multiple_NR yields 0 rather than Nothing.
            If Order_Multiple_NR > 0 Then
                Dim TotalMultiple As Decimal = 0
                If Me.Order_Multiple_NR IsNot Nothing Then
                    TotalMultiple = Me.Order_Multiple_NR
                End If
                ' Guards the division below against a zero divisor.
                If Me.order_qty_nr = 0 Then
                    Return 0
                End If
                Return TotalMultiple / Me.order_qty_nr
            End If
            Return 0
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property Qty_Available_Cases As Decimal
        Get
            ' For example, Qty_Available_Nr 48 with order_qty_nr 12 gives 4.
            Dim MultiplierQty As Decimal = 1
            If Me.order_qty_nr IsNot Nothing AndAlso Me.order_qty_nr > 1 Then
                MultiplierQty = Me.order_qty_nr
            End If
            Dim TotalMultiple As Decimal = 0
            If Me.Qty_Available_Nr IsNot Nothing Then
                TotalMultiple = Me.Qty_Available_Nr
            End If
            Return TotalMultiple / MultiplierQty
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property Order_Multiple_Per_Skid_Qty As Decimal?
        Get
            ' Only a missing Skid_NR returns Nothing. A zero Skid_NR becomes 1, so the full order
            ' multiple is returned, while 40 over 8 gives 5.
            If Skid_NR Is Nothing Then
                Return Nothing
            End If
            Dim OrderMultiplier As Decimal = Order_Multiple_NR.GetValueOrDefault()
            Dim SkidMultipler As Decimal = Skid_NR.GetValueOrDefault()
            If SkidMultipler = 0 Then
                SkidMultipler = 1
            End If
            Return (OrderMultiplier / SkidMultipler)
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property Locations_No_Inventory As String
        Get
            Dim msg As String = String.Empty
            ' Requires ParentList to be set, because its DataManager runs the query. Only active
            ' locations for this item in the source warehouse are read, in Order_NR sequence.
            Dim oIL As New ItemLocationCollection(Me.ParentList.DataManager)
            oIL.Query.SetWhere_Activ_YN_Equals("Y")
            oIL.Query.SetWhere_Warehouse_ID_Equals(Me.Source_Warehouse_ID)
            oIL.Query.SetWhere_Item_ID_Equals(Me.Item_ID)
            oIL.Query.OrderBy = "Order_NR"
            oIL.LoadDataUsingQuery()

            For Each oLoc As ItemLocation In oIL
                If Not String.IsNullOrWhiteSpace(oLoc.Location_Name_TX) Then
                    msg &= oLoc.Location_Name_TX & ", "
                End If
            Next

            ' Drops the trailing separator, so "A1, B2, " becomes "A1, B2". The result is empty
            ' when no location has a name.
            If msg.EndsWith(", ") Then
                msg = msg.Substring(0, msg.Length - 2)
            End If

            Return msg

        End Get
    End Property

End Class
