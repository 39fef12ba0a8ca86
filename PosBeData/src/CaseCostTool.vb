Imports GalriVik
Imports PosCommon

''' <summary>
''' Business object for one row of the case cost tool: an item's catalogue data with its current and
''' proposed case cost and price. Current values (Cost, Amnt_NR) and proposed ones (NewCost,
''' NewPrice) are held side by side, and the derived properties compare them. Two snapshots are
''' kept: Org for AcceptChanges and the Original* properties, and Old for BeginEdit and CancelEdit.
''' Each row owns a CaseCostToolCollection of detail rows that travel in the transfer object's
''' CaseCostDtls array.
''' </summary>
Public Class CaseCostTool
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Both constructors assign this a fresh CaseCostToolCollection owned by this row, before
    ''' LoadNew runs. Apart from the CaseCostDtls setter, nothing in this class replaces it.
    ''' GetClone gives the copy a new collection of its own rather than sharing this one.
    ''' </summary>
    Private m_CaseCostDtls As CaseCostToolCollection
    ''' <summary>
    ''' Detail rows of this object. New() registers the instance it creates with ChildCollections;
    ''' assigning a different collection here does not register the new one. GetChildDtos and
    ''' LoadDataInChildDtos use whatever this holds, so it must not be Nothing when they run.
    ''' </summary>
    Property CaseCostDtls() As CaseCostToolCollection
        Get
            ' Returns the live collection itself, not a copy. Rows added, edited or removed
            ' through it are exactly what GetChildDtos inspects later, so callers change the saved
            ' detail set by working on this object directly.
            Return m_CaseCostDtls
        End Get
        Set(ByVal value As CaseCostToolCollection)
            ' This is a plain assignment with no NotifyPropertyChanged call, so a bound view is
            ' not told the detail collection was swapped. The next GetChildDtos or
            ' LoadDataInChildDtos works on the replacement.
            m_CaseCostDtls = value
        End Set
    End Property


    ''' <summary>
    ''' Starts False in both constructors. AcceptChanges, BeginEdit and CancelEdit never touch it,
    ''' so a row stays selected through an edit that is cancelled.
    ''' </summary>
    Private _Selected As Boolean
    ''' <summary>
    ''' Plain flag with no change notification. It is not part of the edit snapshots, the transfer
    ''' object or the clone.
    ''' </summary>
    Property Selected() As Boolean
        Get
            Return _Selected
        End Get
        Set(ByVal value As Boolean)
            _Selected = value
        End Set
    End Property

    ''' <summary>
    ''' Landed case cost from the current cost. The discount is a fraction taken off Cost only;
    ''' Extra_Cost_NR and Freight_Cost_NR are then added undiscounted. Example: Cost 24,
    ''' Cost_Discount_NR 0.10, extra 1.50, freight 2 gives 24 - 2.40 + 1.50 + 2 = 25.10. Missing
    ''' parts count as 0, so with Cost Nothing the result is extra plus freight alone.
    ''' </summary>
    ReadOnly Property TotalCost() As Decimal
        Get
            ' Running total that each present part is added into. Starting at 0 is what lets a
            ' missing part count as nothing: with only Freight_Cost_NR 2 set, the result is 2.
            Dim CalcTotalCost As Decimal = 0D
            ' IsNot Nothing on a Nullable(Of Decimal) tests HasValue. A stored 0 therefore passes
            ' this check and counts as a real cost of 0, not as a missing one.
            If Me.Cost IsNot Nothing Then
                ' The discount is only looked at inside the Cost branch, so a discount with no
                ' Cost has no effect. Cost Nothing, discount 0.10 and freight 2 still give 2.
                If Me.Cost_Discount_NR IsNot Nothing Then
                    ' The discount is a fraction, not a percentage: 0.10 takes 10% off. A stored
                    ' 10 would give 24 - 240 = -216.
                    CalcTotalCost = Me.Cost - (Me.Cost * Me.Cost_Discount_NR)
                Else
                    ' Without a discount, Cost is taken whole. Cost 24, extra 1.50 and freight 2
                    ' give 24 + 1.50 + 2 = 27.50.
                    CalcTotalCost = Me.Cost
                End If
            End If
            ' Extra and freight are added whether or not Cost is set.
            If Me.Extra_Cost_NR IsNot Nothing Then
                ' Adding a Nullable(Of Decimal) to a Decimal gives a Nullable result. The HasValue
                ' check just above is what guarantees a value when that result is converted back
                ' into the Decimal total.
                CalcTotalCost = CalcTotalCost + Me.Extra_Cost_NR
            End If
            If Me.Freight_Cost_NR IsNot Nothing Then
                ' No sign check is made. A negative freight is added as stored and lowers the
                ' total: Cost 24 with freight -2 gives 22.
                CalcTotalCost = CalcTotalCost + Me.Freight_Cost_NR
            End If

            ' Never Nothing. A row with none of the four inputs set reads 0, the same as a row
            ' whose parts really add up to 0.
            Return CalcTotalCost
        End Get
    End Property

    ''' <summary>
    ''' Same formula as TotalCost with NewCost in place of Cost. The discount, extra and freight are
    ''' the current values because there are no proposed versions of them. With NewCost Nothing this
    ''' does not fall back to Cost; it returns only extra plus freight. Callers that need a
    ''' meaningful new total must check NewCost first, as NewMargin does.
    ''' </summary>
    ReadOnly Property NewTotalCost() As Decimal
        Get
            ' Starts at 0 as in TotalCost. This 0 is what remains when NewCost is Nothing, before
            ' extra and freight are added on top.
            Dim CalcTotalCost As Decimal = 0D
            ' Only NewCost decides whether a base figure enters. Cost is never read in this
            ' property, so no current cost leaks into the proposed total.
            If Me.NewCost IsNot Nothing Then
                If Me.Cost_Discount_NR IsNot Nothing Then
                    ' Example with the current discount: NewCost 22 and Cost_Discount_NR 0.10 give
                    ' 22 - 2.20 = 19.80. With extra 1 and freight 2 the result is 22.80.
                    CalcTotalCost = Me.NewCost - (Me.NewCost * Me.Cost_Discount_NR)
                Else
                    ' Without a discount, NewCost 22, extra 1 and freight 2 give 25. That is the
                    ' figure used in the NewMargin example.
                    CalcTotalCost = Me.NewCost
                End If
            End If
            If Me.Extra_Cost_NR IsNot Nothing Then
                ' Extra and freight enter here exactly as they enter TotalCost. When both costs
                ' are set, NewTotalCost - TotalCost is just the change in discounted base cost:
                ' Cost 20, NewCost 22 and discount 0.10 differ by 2 × 0.90 = 1.80.
                CalcTotalCost = CalcTotalCost + Me.Extra_Cost_NR
            End If
            If Me.Freight_Cost_NR IsNot Nothing Then
                CalcTotalCost = CalcTotalCost + Me.Freight_Cost_NR
            End If

            ' Like TotalCost, the result is never Nothing, and it is 0 when nothing at all is set.
            Return CalcTotalCost
        End Get
    End Property

    ''' <summary>
    ''' Single editable cost. It reads the proposed cost, else the current cost, else 0. Writing
    ''' always goes to NewCost and leaves Cost untouched, so Cost_Diff_Dol and Cost_Diff_Per keep
    ''' comparing against the cost as loaded. Writing back the displayed current cost still creates
    ''' a NewCost, and the row then has a new cost with a difference of 0.
    ''' </summary>
    Property UpdatableCost() As Decimal
        Get
            ' NewCost is checked first. Once a proposal exists, the current Cost is no longer
            ' shown here, even if Cost is changed later.
            If Me.NewCost IsNot Nothing Then
                Return Me.NewCost
            ElseIf Me.Cost IsNot Nothing Then
                ' Fallback when nothing is proposed: a row with Cost 20 and no NewCost reads 20.
                Return Me.Cost
            Else
                ' A row with neither cost reads 0. Writing that 0 back stores NewCost 0 instead of
                ' leaving it Nothing, because the NewCost setter treats Nothing to 0 as a change.
                Return 0D
            End If
        End Get
        Set(ByVal value As Decimal)
            ' The change notification raised by this assignment names "NewCost", not
            ' "UpdatableCost". No event is raised for the derived cost and margin properties.
            Me.NewCost = value

        End Set
    End Property

    ''' <summary>
    ''' Reads the proposed price, else the current price Amnt_NR; writing sets only NewPrice. Unlike
    ''' UpdatableCost there is no 0 fallback. With both NewPrice and Amnt_NR Nothing, converting the
    ''' empty Amnt_NR to Decimal throws InvalidOperationException, so one of them must hold a value
    ''' before this is read.
    ''' </summary>
    Property UpdatablePrice() As Decimal
        Get
            ' Only presence is tested. A stored NewPrice of 0 still wins over Amnt_NR and reads as
            ' 0.
            If Me.NewPrice IsNot Nothing Then
                Return Me.NewPrice
            Else
                ' The Nullable value is converted to Decimal on return. With Amnt_NR 30 and no
                ' NewPrice this reads 30.
                Return Me.Amnt_NR
            End If
        End Get
        Set(ByVal value As Decimal)
            ' The NewPrice setter compares against NewPrice, not against Amnt_NR. Writing back the
            ' displayed 30 while NewPrice is Nothing therefore creates NewPrice 30. NewMargin then
            ' divides by that NewPrice instead of by Amnt_NR.
            Me.NewPrice = value
        End Set
    End Property

    ''' <summary>
    ''' Text form of the case quantity. A row whose Ref_Item_CD is set to anything other than "CASE"
    ''' reads as the label "Base Item" instead of a number. An empty code also counts as not "CASE".
    ''' Only a Nothing code or exactly "CASE" shows Case_Qty_NR.
    ''' </summary>
    Property BaseCase_Qty_NR() As String
        Get
            ' AndAlso keeps the string comparison from running when the code is Nothing. A Nothing
            ' code falls to the numeric branch.
            If Me.Ref_Item_CD IsNot Nothing AndAlso Me.Ref_Item_CD <> "CASE" Then
                Return "Base Item"
            Else
                ' Case_Qty_NR is converted from Nullable(Of Decimal) to text here, so a quantity
                ' of 12 reads as "12".
                Return Me.Case_Qty_NR
            End If
        End Get
        Set(ByVal value As String)
            ' The setter converts the text to the Decimal Case_Qty_NR, so only numeric text can be
            ' written. The "Base Item" label exists only on the read side.
            Me.Case_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Y/N flag that reads "N" when the stored value is Nothing. An empty string is returned as is,
    ''' not mapped to "N". The underlying setter stores "" only when it replaces a non-empty value.
    ''' </summary>
    Property Update_Base_Case_Costs() As String
        Get
            ' Any value that is not Nothing is returned unchanged, including text other than "Y"
            ' or "N". The flag's content is not checked.
            If Me.Update_Base_Case_Costs_YN IsNot Nothing Then
                Return Me.Update_Base_Case_Costs_YN
            Else
                Return "N"
            End If
        End Get
        Set(ByVal value As String)
            ' The raw setter's rules apply. Writing "" over Nothing stores nothing, so reading
            ' this property back still gives "N".
            Me.Update_Base_Case_Costs_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Same default rule as Update_Base_Case_Costs: Nothing reads as "N" and empty text passes
    ''' through unchanged.
    ''' </summary>
    Property Auto_Update_Cost() As String
        Get
            If Me.Auto_Update_Cost_YN IsNot Nothing Then
                Return Me.Auto_Update_Cost_YN
            Else
                Return "N"
            End If
        End Get
        Set(ByVal value As String)
            ' Writing "N" over Nothing stores "N" and raises a change for Auto_Update_Cost_YN. The
            ' raw field changes even though this property read "N" both before and after.
            Me.Auto_Update_Cost_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Per-unit share of the proposed case cost, NewCost / Case_Qty_NR; for example 24 / 12 = 2. It
    ''' uses the raw NewCost, not Cost or NewTotalCost. It is therefore 0 until a new cost is
    ''' entered and leaves out discount, extra and freight. A quantity of 0 or below gives 0 instead
    ''' of a division error.
    ''' </summary>
    ReadOnly Property Base_Unit_Cost() As Decimal
        Get
            ' Each HasValue check comes before any comparison on that value, so no comparison runs
            ' on an empty Nullable. The NewCost <> 0 test returns the same 0 that dividing 0 would
            ' give, so a NewCost of 0 reads 0 either way.
            If Me.Case_Qty_NR IsNot Nothing AndAlso Me.NewCost IsNot Nothing AndAlso Me.Case_Qty_NR > 0 AndAlso Me.NewCost <> 0 Then
                ' The result is returned at full Decimal precision without rounding. NewCost 10
                ' with Case_Qty_NR 3 gives 3.3333333333333333333333333333.
                Return Me.NewCost / Me.Case_Qty_NR
            Else
                ' Also reached with NewCost Nothing even when Cost is set. Cost 24 and Case_Qty_NR
                ' 12 with no proposal give 0, not 2.
                Return 0D
            End If
        End Get
    End Property

    ''' <summary>
    ''' Per-unit share of the case extra cost; for example 1.50 / 12 = 0.125. No extra cost, or a
    ''' quantity of 0 or below, gives 0.
    ''' </summary>
    ReadOnly Property Base_Extra_Cost() As Decimal
        Get
            ' Extra_Cost_NR has no proposed version. Unlike Base_Unit_Cost, this property
            ' therefore shows a value before any edit is made.
            If Me.Case_Qty_NR IsNot Nothing AndAlso Me.Extra_Cost_NR IsNot Nothing AndAlso Me.Case_Qty_NR > 0 AndAlso Me.Extra_Cost_NR <> 0 Then
                ' Example: extra 3 with Case_Qty_NR 8 gives 3 / 8 = 0.375.
                Return Me.Extra_Cost_NR / Me.Case_Qty_NR
            Else
                Return 0D
            End If
        End Get
    End Property

    ''' <summary>
    ''' Per-unit share of the case freight; for example 2 / 8 = 0.25. Same guards as
    ''' Base_Extra_Cost.
    ''' </summary>
    ReadOnly Property Base_Freight_Cost() As Decimal
        Get
            ' A negative freight passes these guards, because only <> 0 is tested. Freight -2 with
            ' Case_Qty_NR 8 gives -0.25.
            If Me.Case_Qty_NR IsNot Nothing AndAlso Me.Freight_Cost_NR IsNot Nothing AndAlso Me.Case_Qty_NR > 0 AndAlso Me.Freight_Cost_NR <> 0 Then
                Return Me.Freight_Cost_NR / Me.Case_Qty_NR
            Else
                ' Also reached for a negative quantity: Case_Qty_NR -8 with freight 2 gives 0.
                Return 0D
            End If
        End Get
    End Property

    ''' <summary>
    ''' Change in raw case cost, NewCost - Cost; for example 22 - 20 = 2. Discount, extra and
    ''' freight do not enter. When either value is missing, this reads 0, the same as no change.
    ''' </summary>
    ReadOnly Property Cost_Diff_Dol() As Decimal
        Get
            ' Both values must be present. A row with no Cost and a NewCost of 22 reads 0 here,
            ' not 22.
            If Me.Cost IsNot Nothing AndAlso Me.NewCost IsNot Nothing Then
                ' A cost cut reads negative: NewCost 19 against Cost 20 gives -1.
                Return Me.NewCost - Me.Cost
            Else
                Return 0D
            End If
        End Get
    End Property

    ''' <summary>
    ''' Relative change as a fraction. For example, 22 / 20 - 1 = 0.10 for a 10% rise, and 19 / 20 -
    ''' 1 = -0.05 for a 5% drop. A Cost of 0 gives 0 rather than dividing by zero.
    ''' </summary>
    ReadOnly Property Cost_Diff_Per() As Decimal
        Get
            ' AndAlso stops at the first False. A Cost of 0 is caught by the middle test and never
            ' reaches the division.
            If Me.Cost IsNot Nothing AndAlso Me.Cost <> 0 AndAlso Me.NewCost IsNot Nothing Then
                ' A NewCost equal to Cost gives 1 - 1 = 0. That is the same value as the
                ' missing-data branch below, so 0 alone does not show which case applied.
                Return (Me.NewCost / Me.Cost) - 1
            Else
                Return 0D
            End If
        End Get
    End Property

    ''' <summary>
    ''' Margin on the current price as a fraction: (Amnt_NR - TotalCost) / Amnt_NR. With price 30
    ''' and TotalCost 25.10 this is 4.90 / 30 ≈ 0.1633. It goes negative when the landed cost
    ''' exceeds the price. No price, or a price of 0, gives 0.
    ''' </summary>
    ReadOnly Property CurrentMargin() As Decimal
        Get
            ' The third test sends a price equal to the landed cost to the else branch; the
            ' formula would give 0 there anyway. Amnt_NR 25.10 with TotalCost 25.10 reads 0 either
            ' way. The Amnt_NR <> 0 test comes before the division, so a zero price never divides.
            If Me.Amnt_NR IsNot Nothing AndAlso Me.Amnt_NR <> 0 AndAlso (Me.Amnt_NR - Me.TotalCost) <> 0 Then
                ' A loss reads negative: price 20 with TotalCost 25 gives -5 / 20 = -0.25.
                Return (Me.Amnt_NR - Me.TotalCost) / Me.Amnt_NR
            Else
                Return 0D
            End If
        End Get
    End Property

    ''' <summary>
    ''' Margin as a fraction of price after the proposed change. It picks the most specific pair of
    ''' figures available. With both new cost and new price, it compares those two. With only a new
    ''' cost, it compares that against the current price Amnt_NR. With only a new price, it compares
    ''' that against the current TotalCost. With neither, it returns the same value as
    ''' CurrentMargin. Example: NewCost 22, no discount, Extra_Cost_NR 1 and Freight_Cost_NR 2 give
    ''' NewTotalCost 25; with NewPrice 32 the result is (32 - 25) / 32 = 0.21875.
    ''' </summary>
    ReadOnly Property NewMargin() As Decimal
        Get
            ' The Try covers all four branches. An exception from any property read inside them
            ' also turns into a margin of 0.
            Try
                ' The NewCost check is needed because NewTotalCost does not fall back to Cost.
                ' Without a new cost it holds only extra plus freight, which would make the margin
                ' look larger than it is.
                If Me.NewCost IsNot Nothing AndAlso Me.NewPrice IsNot Nothing Then
                    ' Example with a discount: NewCost 24, Cost_Discount_NR 0.10 and no extra or
                    ' freight give NewTotalCost 21.60. With NewPrice 27 the margin is 5.40 / 27 =
                    ' 0.2.
                    Return ((Me.NewPrice - Me.NewTotalCost) / Me.NewPrice)
                ElseIf Me.NewCost IsNot Nothing AndAlso Me.Amnt_NR IsNot Nothing AndAlso (Me.Amnt_NR - Me.NewTotalCost) <> 0 Then
                    ' Only a new cost: Amnt_NR 30 and NewCost 24, with no discount, extra or
                    ' freight, give (30 - 24) / 30 = 0.2.
                    Return ((Me.Amnt_NR - Me.NewTotalCost) / Me.Amnt_NR)
                ElseIf Me.NewPrice IsNot Nothing AndAlso (Me.NewPrice - Me.TotalCost) <> 0 Then
                    ' Any row with both proposals takes the first branch, so this branch is
                    ' reached only with NewCost Nothing. Example: NewPrice 32 and TotalCost 25.10
                    ' give 6.90 / 32 = 0.215625.
                    Return ((Me.NewPrice - Me.TotalCost) / Me.NewPrice)
                Else
                    ' With no proposed figures to use, the row shows its present margin rather
                    ' than 0.
                    Return Me.CurrentMargin

                End If
            Catch ex As Exception
                ' Decimal division by zero throws DivideByZeroException. This catch is what turns
                ' a NewPrice or Amnt_NR of 0 into a margin of 0 instead of an exception reaching
                ' the caller.
                Return 0D
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The override is empty, so a new row gets no default values. Every field starts as Nothing,
    ''' and every cost and margin figure starts at 0.
    ''' </summary>
    Overrides Sub LoadDefaults()
    End Sub

    ''' <summary>
    ''' Runs the base validation first and then records that required-field setup has happened. This
    ''' override only ever sets the flag to True.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        ' The base check runs first. On the first call it therefore runs while
        ' m_RequiredFieldsInitiallized may still be False.
        MyBase.Validate(prop)
        ' Nothing in this class sets the flag back to False. From here the assignment below
        ' happens at most once per object.
        If Not m_RequiredFieldsInitiallized Then
            m_RequiredFieldsInitiallized = True
        End If
    End Sub

    ''' <summary>
    ''' Registers the detail collection with the base class's ChildCollections. It needs
    ''' m_CaseCostDtls to exist already; called before the collection is created, it would add
    ''' Nothing.
    ''' </summary>
    Overrides Sub LoadNew()
        ' Both constructors call this right after creating m_CaseCostDtls. Through them, each
        ' object registers its own non-Nothing collection once.
        MyBase.ChildCollections.Add(m_CaseCostDtls)
    End Sub

    ''' <summary>
    ''' Fills m_Dto.CaseCostDtls with only the detail rows that need saving: changed or inserted
    ''' rows first, then rows removed from the collection. Unchanged rows are left out, so the array
    ''' can be empty while the collection is not. It writes into m_Dto, so it must run after GetDto
    ''' has created that object.
    ''' </summary>
    Overrides Sub GetChildDtos()
        ' Candidate dtos are gathered into a list first, so the array on m_Dto is replaced in a
        ' single assignment at the end.
        Dim childDtos As New List(Of dtoCaseCostTool)
        ' Or does not short-circuit, so both flags are read for every row. A row that is both
        ' changed and inserted is still added only once. Rows keep their collection order, and all
        ' deleted rows follow after them wherever they stood.
        childDtos.AddRange(CaseCostDtls.Where(Function(d) d.HasChanges Or d.IsInserted).Select(Function(d) d.GetDto()))
        ' Each removed row is converted with its own GetDto, which copies that row's IsDeleted
        ' value into its dto.
        childDtos.AddRange(CaseCostDtls.DeletedItems.Select(Function(d) d.GetDto()))
        ' ToArray gives a new array on each call and replaces whatever m_Dto held. With no
        ' changed, inserted or deleted rows, the result is an empty array, not Nothing.
        m_Dto.CaseCostDtls = childDtos.ToArray()
    End Sub

    ''' <summary>
    ''' A Nothing child array leaves the detail rows as they are. Only a non-Nothing array is passed
    ''' to MergeDtos.
    ''' </summary>
    Overrides Sub LoadDataInChildDtos()
        ' An empty array is not Nothing, so a dto carrying zero detail rows is still passed to
        ' MergeDtos.
        If m_Dto.CaseCostDtls IsNot Nothing Then
            ' Reads the array from m_Dto, which LoadDataFromDto points at the incoming dto before
            ' this call.
            CaseCostDtls.MergeDtos(m_Dto.CaseCostDtls)
        End If
    End Sub

    ''' <summary>
    ''' The collection is created with this object as its owner before LoadNew runs, because LoadNew
    ''' registers that exact instance.
    ''' </summary>
    Public Sub New()
        ' The base constructor runs while m_CaseCostDtls is still Nothing, so base construction
        ' cannot reach the detail collection.
        MyBase.New()
        ' Me is passed in as the collection's owner, tying the detail rows to this row.
        m_CaseCostDtls = New CaseCostToolCollection(Me)
        ' Runs after the collection exists, so the instance it registers is the one just created.
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Fills every field directly, bypassing the property setters. No change notifications fire,
    ''' and the setters' empty-string rule does not apply, so "" is stored as given. Originals stay
    ''' Nothing until AcceptChanges is called. Like New(), this constructor calls LoadNew, so
    ''' CaseCostDtls is added to ChildCollections.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As System.Nullable(Of Decimal), _
            ByVal nName_TX As String, _
            ByVal nDesc_TX As String, _
            ByVal nStyle_TX As String, _
            ByVal nSize_TX As String, _
            ByVal nColor_ID As System.Nullable(Of Decimal), _
            ByVal nMfg_ID As System.Nullable(Of Decimal), _
            ByVal nRef_Item_CD As String, _
            ByVal nImage_Url_TX As String, _
            ByVal nTax_YN As String, _
            ByVal nFract_YN As String, _
            ByVal nPrompt_For_Price_YN As String, _
            ByVal nPOS_Discountable_YN As String, _
            ByVal nVariable_Weight_YN As String, _
            ByVal nFood_Stamps_YN As String, _
            ByVal nRain_Check_YN As String, _
            ByVal nCreat_BY As String, _
            ByVal nCreat_DT As System.Nullable(Of DateTime), _
            ByVal nMod_BY As String, _
            ByVal nMod_DT As System.Nullable(Of DateTime), _
            ByVal nActiv_YN As String, _
            ByVal nUPC_TX As String, _
            ByVal nColor As String, _
            ByVal nItemType As String, _
            ByVal nStart_Time_DT As System.Nullable(Of DateTime), _
            ByVal nNewPrice As System.Nullable(Of Decimal), _
            ByVal nPriceStore As System.Nullable(Of Decimal), _
            ByVal nCustom As String, _
            ByVal nRef_Custom_ID As System.Nullable(Of Decimal), _
            ByVal nRef_Unit_CD As System.Nullable(Of Decimal), _
            ByVal nUnit_Name_TX As String, _
            ByVal nDeposit_Item_ID As System.Nullable(Of Decimal), _
            ByVal nTax1_ID As System.Nullable(Of Decimal), _
            ByVal nTax2_ID As System.Nullable(Of Decimal), _
            ByVal nTax3_ID As System.Nullable(Of Decimal), _
            ByVal nVendorPartNo As String, _
            ByVal nVendor_ID As System.Nullable(Of Decimal), _
            ByVal nMin_Qty_NR As System.Nullable(Of Decimal), _
            ByVal nOrder_Qty_NR As System.Nullable(Of Decimal), _
            ByVal nCost_Start_Time_DT As System.Nullable(Of DateTime), _
            ByVal nCost As System.Nullable(Of Decimal), _
            ByVal nNewCost As System.Nullable(Of Decimal), _
            ByVal nPart_ID As System.Nullable(Of Decimal), _
            ByVal nOrder_YN As String, _
            ByVal nOrder_Item_ID As System.Nullable(Of Decimal), _
            ByVal nCategory_ID As System.Nullable(Of Decimal), _
            ByVal nSub_Category_ID As System.Nullable(Of Decimal), _
            ByVal nDept_ID As System.Nullable(Of Decimal), _
            ByVal nMfg_Type_CD As System.Nullable(Of Decimal), _
            ByVal nDiscontinued_YN As String, _
            ByVal nTransmitToScale_YN As String, _
            ByVal nCalculateQtyFromPrice_YN As String, _
            ByVal nSendSpecialPrices_YN As String, _
            ByVal nPLU_TX As String, _
            ByVal nOverride_Desc_YN As String, _
            ByVal nScale_Desc_TX As String, _
            ByVal nWrapped_Tare_Wght_NR As System.Nullable(Of Decimal), _
            ByVal nUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal), _
            ByVal nIngredients_TX As String, _
            ByVal nIngredients_ID As System.Nullable(Of Decimal), _
            ByVal nShelf_Life_TX As String, _
            ByVal nDept_Num_ID As System.Nullable(Of Decimal), _
            ByVal nProduct_Life_TX As String, _
            ByVal nTarget_Margin_NR As System.Nullable(Of Decimal), _
            ByVal nExtra_Cost_NR As System.Nullable(Of Decimal), _
            ByVal nFreight_Cost_NR As System.Nullable(Of Decimal), _
            ByVal nReg_Price_NR As System.Nullable(Of Decimal), _
            ByVal nAmnt_NR As System.Nullable(Of Decimal), _
            ByVal nAverage_Margin_Cost_NR As System.Nullable(Of Decimal), _
            ByVal nCatalog_Margin_Cost_NR As System.Nullable(Of Decimal), _
            ByVal nInventory_Qty_NR As System.Nullable(Of Decimal), _
            ByVal nCost_Discount_NR As System.Nullable(Of Decimal), _
            ByVal nSugg_Price_NR As System.Nullable(Of Decimal), _
            ByVal nSugg_Margin_NR As System.Nullable(Of Decimal), _
            ByVal nUpdate_Base_Case_Costs_YN As String, _
            ByVal nAuto_Update_Cost_YN As String, _
            ByVal nBase_Item_ID As System.Nullable(Of Decimal), _
            ByVal nBase_Item_Name_TX As String, _
            ByVal nCase_Qty_NR As System.Nullable(Of Decimal))
        ' Same order as the parameterless constructor: base first, then the collection, then
        ' LoadNew, and only then the field values.
        MyBase.New()
        ' Created before any field is set, so CaseCostDtls is never Nothing on objects built this
        ' way.
        m_CaseCostDtls = New CaseCostToolCollection(Me)
        ' Runs before any field is filled, so LoadNew sees a row whose fields are all still
        ' Nothing.
        LoadNew()
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Desc_TX = nDesc_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        ' Only this code decides whether BaseCase_Qty_NR shows the quantity or the "Base Item"
        ' label. ItemType, set below, has no effect on it.
        m_Ref_Item_CD = nRef_Item_CD
        m_Image_Url_TX = nImage_Url_TX
        m_Tax_YN = nTax_YN
        m_Fract_YN = nFract_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Rain_Check_YN = nRain_Check_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_UPC_TX = nUPC_TX
        m_Color = nColor
        m_ItemType = nItemType
        m_Start_Time_DT = nStart_Time_DT
        ' A proposed price can be supplied at construction, so a row may start with NewMargin
        ' already working from a NewPrice.
        m_NewPrice = nNewPrice
        m_PriceStore = nPriceStore
        m_Custom = nCustom
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Unit_Name_TX = nUnit_Name_TX
        m_Deposit_Item_ID = nDeposit_Item_ID
        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID
        m_VendorPartNo = nVendorPartNo
        m_Vendor_ID = nVendor_ID
        m_Min_Qty_NR = nMin_Qty_NR
        m_Order_Qty_NR = nOrder_Qty_NR
        m_Cost_Start_Time_DT = nCost_Start_Time_DT
        ' Cost and NewCost are filled side by side, so Cost_Diff_Dol reads a difference straight
        ' away: Cost 20 and NewCost 22 give 2.
        m_Cost = nCost
        m_NewCost = nNewCost
        m_Part_ID = nPart_ID
        m_Order_YN = nOrder_YN
        m_Order_Item_ID = nOrder_Item_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Dept_ID = nDept_ID
        m_Mfg_Type_CD = nMfg_Type_CD
        m_Discontinued_YN = nDiscontinued_YN
        m_TransmitToScale_YN = nTransmitToScale_YN
        m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
        m_SendSpecialPrices_YN = nSendSpecialPrices_YN
        m_PLU_TX = nPLU_TX
        m_Override_Desc_YN = nOverride_Desc_YN
        m_Scale_Desc_TX = nScale_Desc_TX
        m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
        m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
        m_Ingredients_TX = nIngredients_TX
        m_Ingredients_ID = nIngredients_ID
        m_Shelf_Life_TX = nShelf_Life_TX
        m_Dept_Num_ID = nDept_Num_ID
        m_Product_Life_TX = nProduct_Life_TX
        m_Target_Margin_NR = nTarget_Margin_NR
        ' Extra and freight passed here feed TotalCost, NewTotalCost and the per-unit Base_*
        ' figures as soon as the object exists.
        m_Extra_Cost_NR = nExtra_Cost_NR
        m_Freight_Cost_NR = nFreight_Cost_NR
        m_Reg_Price_NR = nReg_Price_NR
        ' Amnt_NR set here is the price that CurrentMargin divides by. Passing 0 or Nothing leaves
        ' CurrentMargin at 0.
        m_Amnt_NR = nAmnt_NR
        m_Average_Margin_Cost_NR = nAverage_Margin_Cost_NR
        m_Catalog_Margin_Cost_NR = nCatalog_Margin_Cost_NR
        m_Inventory_Qty_NR = nInventory_Qty_NR
        ' Taken as a fraction like every other path into this field: 0.10 takes 10% off Cost and
        ' NewCost.
        m_Cost_Discount_NR = nCost_Discount_NR
        m_Sugg_Price_NR = nSugg_Price_NR
        m_Sugg_Margin_NR = nSugg_Margin_NR
        m_Update_Base_Case_Costs_YN = nUpdate_Base_Case_Costs_YN
        m_Auto_Update_Cost_YN = nAuto_Update_Cost_YN
        m_Base_Item_ID = nBase_Item_ID
        m_Base_Item_Name_TX = nBase_Item_Name_TX
        m_Case_Qty_NR = nCase_Qty_NR
    End Sub


    ''' <summary>
    ''' Declared Friend, so other code in the assembly can set it directly without the property.
    ''' Both paths write the same field that CancelEdit reads.
    ''' </summary>
    Friend m_ParentList As CaseCostToolCollection

    ''' <summary>
    ''' Collection that holds this row. CancelEdit uses it to take out a row still marked new; when
    ''' it is Nothing nothing is removed.
    ''' </summary>
    Property ParentList() As CaseCostToolCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As CaseCostToolCollection)
            ' GetClone does not copy this, so a clone starts with no parent, and CancelEdit on it
            ' removes nothing from any list.
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Snapshot taken by AcceptChanges and returned by the Original* properties. All of these
    ''' fields are Nothing until the first AcceptChanges.
    ''' </summary>
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgDesc_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgColor_ID As System.Nullable(Of Decimal)
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Item_CD As String
    Private m_OrgImage_Url_TX As String
    Private m_OrgTax_YN As String
    Private m_OrgFract_YN As String
    Private m_OrgPrompt_For_Price_YN As String
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgVariable_Weight_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgRain_Check_YN As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgUPC_TX As String
    Private m_OrgColor As String
    Private m_OrgItemType As String
    Private m_OrgStart_Time_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Holds the proposed price as of the last AcceptChanges. A proposal that was accepted
    ''' therefore appears both here and in NewPrice.
    ''' </summary>
    Private m_OrgNewPrice As System.Nullable(Of Decimal)
    Private m_OrgPriceStore As System.Nullable(Of Decimal)
    Private m_OrgCustom As String
    Private m_OrgRef_Custom_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OrgUnit_Name_TX As String
    Private m_OrgDeposit_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgTax1_ID As System.Nullable(Of Decimal)
    Private m_OrgTax2_ID As System.Nullable(Of Decimal)
    Private m_OrgTax3_ID As System.Nullable(Of Decimal)
    Private m_OrgVendorPartNo As String
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Private m_OrgMin_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgOrder_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgCost_Start_Time_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Read only by OriginalCost. Nothing in this class compares it with Cost or uses it in a cost
    ''' or margin figure.
    ''' </summary>
    Private m_OrgCost As System.Nullable(Of Decimal)
    Private m_OrgNewCost As System.Nullable(Of Decimal)
    Private m_OrgPart_ID As System.Nullable(Of Decimal)
    Private m_OrgOrder_YN As String
    Private m_OrgOrder_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgMfg_Type_CD As System.Nullable(Of Decimal)
    Private m_OrgDiscontinued_YN As String
    Private m_OrgTransmitToScale_YN As String
    Private m_OrgCalculateQtyFromPrice_YN As String
    Private m_OrgSendSpecialPrices_YN As String
    Private m_OrgPLU_TX As String
    Private m_OrgOverride_Desc_YN As String
    Private m_OrgScale_Desc_TX As String
    Private m_OrgWrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OrgUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OrgIngredients_TX As String
    Private m_OrgIngredients_ID As System.Nullable(Of Decimal)
    Private m_OrgShelf_Life_TX As String
    Private m_OrgDept_Num_ID As System.Nullable(Of Decimal)
    Private m_OrgProduct_Life_TX As String
    Private m_OrgTarget_Margin_NR As System.Nullable(Of Decimal)
    Private m_OrgExtra_Cost_NR As System.Nullable(Of Decimal)
    Private m_OrgFreight_Cost_NR As System.Nullable(Of Decimal)
    Private m_OrgReg_Price_NR As System.Nullable(Of Decimal)
    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
    Private m_OrgAverage_Margin_Cost_NR As System.Nullable(Of Decimal)
    Private m_OrgCatalog_Margin_Cost_NR As System.Nullable(Of Decimal)
    Private m_OrgInventory_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgCost_Discount_NR As System.Nullable(Of Decimal)
    Private m_OrgSugg_Price_NR As System.Nullable(Of Decimal)
    Private m_OrgSugg_Margin_NR As System.Nullable(Of Decimal)
    Private m_OrgUpdate_Base_Case_Costs_YN As String
    Private m_OrgAuto_Update_Cost_YN As String
    Private m_OrgBase_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgBase_Item_Name_TX As String
    Private m_OrgCase_Qty_NR As System.Nullable(Of Decimal)


    ''' <summary>
    ''' Copies every current value into the Org fields before calling the base, which makes the
    ''' present state the baseline the Original* properties report. The detail rows in CaseCostDtls
    ''' are not touched here.
    ''' </summary>
    Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgDesc_TX = m_Desc_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgImage_Url_TX = m_Image_Url_TX
        m_OrgTax_YN = m_Tax_YN
        m_OrgFract_YN = m_Fract_YN
        m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgVariable_Weight_YN = m_Variable_Weight_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgRain_Check_YN = m_Rain_Check_YN
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgUPC_TX = m_UPC_TX
        m_OrgColor = m_Color
        m_OrgItemType = m_ItemType
        m_OrgStart_Time_DT = m_Start_Time_DT
        ' NewPrice is snapshotted as it stands. Accepting leaves a proposal as a proposal in both
        ' the live value and the Org value.
        m_OrgNewPrice = m_NewPrice
        m_OrgPriceStore = m_PriceStore
        m_OrgCustom = m_Custom
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgDeposit_Item_ID = m_Deposit_Item_ID
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgMin_Qty_NR = m_Min_Qty_NR
        m_OrgOrder_Qty_NR = m_Order_Qty_NR
        m_OrgCost_Start_Time_DT = m_Cost_Start_Time_DT
        ' Cost and NewCost are copied as they stand, and accepting does not move NewCost into
        ' Cost. Cost_Diff_Dol and the margins read the same before and after this call.
        m_OrgCost = m_Cost
        m_OrgNewCost = m_NewCost
        m_OrgPart_ID = m_Part_ID
        m_OrgOrder_YN = m_Order_YN
        m_OrgOrder_Item_ID = m_Order_Item_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgDept_ID = m_Dept_ID
        m_OrgMfg_Type_CD = m_Mfg_Type_CD
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        m_OrgCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
        m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
        m_OrgPLU_TX = m_PLU_TX
        m_OrgOverride_Desc_YN = m_Override_Desc_YN
        m_OrgScale_Desc_TX = m_Scale_Desc_TX
        m_OrgWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
        m_OrgUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgIngredients_ID = m_Ingredients_ID
        m_OrgShelf_Life_TX = m_Shelf_Life_TX
        m_OrgDept_Num_ID = m_Dept_Num_ID
        m_OrgProduct_Life_TX = m_Product_Life_TX
        m_OrgTarget_Margin_NR = m_Target_Margin_NR
        m_OrgExtra_Cost_NR = m_Extra_Cost_NR
        m_OrgFreight_Cost_NR = m_Freight_Cost_NR
        m_OrgReg_Price_NR = m_Reg_Price_NR
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgAverage_Margin_Cost_NR = m_Average_Margin_Cost_NR
        m_OrgCatalog_Margin_Cost_NR = m_Catalog_Margin_Cost_NR
        m_OrgInventory_Qty_NR = m_Inventory_Qty_NR
        m_OrgCost_Discount_NR = m_Cost_Discount_NR
        m_OrgSugg_Price_NR = m_Sugg_Price_NR
        m_OrgSugg_Margin_NR = m_Sugg_Margin_NR
        m_OrgUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
        m_OrgAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
        m_OrgBase_Item_ID = m_Base_Item_ID
        m_OrgBase_Item_Name_TX = m_Base_Item_Name_TX
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        ' Called only after every Org field has been filled, so the base runs with the new
        ' snapshot already in place.
        MyBase.AcceptChanges()
    End Sub


    ''' <summary>
    ''' Snapshot taken by BeginEdit and written back by CancelEdit. It is separate from the Org
    ''' snapshot, so cancelling restores the values as of BeginEdit, not the last accepted ones.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldColor_ID As System.Nullable(Of Decimal)
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Item_CD As String
    Private m_OldImage_Url_TX As String
    Private m_OldTax_YN As String
    Private m_OldFract_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldRain_Check_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldUPC_TX As String
    Private m_OldColor As String
    Private m_OldItemType As String
    Private m_OldStart_Time_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Holds the proposed price at BeginEdit. A price typed through UpdatablePrice during the edit
    ''' is dropped again by CancelEdit.
    ''' </summary>
    Private m_OldNewPrice As System.Nullable(Of Decimal)
    Private m_OldPriceStore As System.Nullable(Of Decimal)
    Private m_OldCustom As String
    Private m_OldRef_Custom_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OldUnit_Name_TX As String
    Private m_OldDeposit_Item_ID As System.Nullable(Of Decimal)
    Private m_OldTax1_ID As System.Nullable(Of Decimal)
    Private m_OldTax2_ID As System.Nullable(Of Decimal)
    Private m_OldTax3_ID As System.Nullable(Of Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldMin_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldOrder_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldCost_Start_Time_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' CancelEdit restores Cost from here. UpdatableCost writes only NewCost, so Cost differs from
    ''' this value only if it was set through its own setter during the edit.
    ''' </summary>
    Private m_OldCost As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Holds the proposed cost at BeginEdit. A value typed through UpdatableCost during the edit is
    ''' dropped by CancelEdit.
    ''' </summary>
    Private m_OldNewCost As System.Nullable(Of Decimal)
    Private m_OldPart_ID As System.Nullable(Of Decimal)
    Private m_OldOrder_YN As String
    Private m_OldOrder_Item_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldMfg_Type_CD As System.Nullable(Of Decimal)
    Private m_OldDiscontinued_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldPLU_TX As String
    Private m_OldOverride_Desc_YN As String
    Private m_OldScale_Desc_TX As String
    Private m_OldWrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OldUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As System.Nullable(Of Decimal)
    Private m_OldShelf_Life_TX As String
    Private m_OldDept_Num_ID As System.Nullable(Of Decimal)
    Private m_OldProduct_Life_TX As String
    Private m_OldTarget_Margin_NR As System.Nullable(Of Decimal)
    Private m_OldExtra_Cost_NR As System.Nullable(Of Decimal)
    Private m_OldFreight_Cost_NR As System.Nullable(Of Decimal)
    Private m_OldReg_Price_NR As System.Nullable(Of Decimal)
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldAverage_Margin_Cost_NR As System.Nullable(Of Decimal)
    Private m_OldCatalog_Margin_Cost_NR As System.Nullable(Of Decimal)
    Private m_OldInventory_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldCost_Discount_NR As System.Nullable(Of Decimal)
    Private m_OldSugg_Price_NR As System.Nullable(Of Decimal)
    Private m_OldSugg_Margin_NR As System.Nullable(Of Decimal)
    Private m_OldUpdate_Base_Case_Costs_YN As String
    Private m_OldAuto_Update_Cost_YN As String
    Private m_OldBase_Item_ID As System.Nullable(Of Decimal)
    Private m_OldBase_Item_Name_TX As String
    Private m_OldCase_Qty_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Only the first call of an edit takes the snapshot. Further calls while m_Editing is True
    ''' keep it, so CancelEdit rolls back to the state before the first call.
    ''' </summary>
    Overrides Sub BeginEdit()
        ' The snapshot covers only the stored fields. Selected, DtoGUID, ParentList and the detail
        ' rows are outside it, so CancelEdit does not undo changes made to them during the edit.
        If Not Me.m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldDesc_TX = m_Desc_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldImage_Url_TX = m_Image_Url_TX
            m_OldTax_YN = m_Tax_YN
            m_OldFract_YN = m_Fract_YN
            m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldVariable_Weight_YN = m_Variable_Weight_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldRain_Check_YN = m_Rain_Check_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldUPC_TX = m_UPC_TX
            m_OldColor = m_Color
            m_OldItemType = m_ItemType
            m_OldStart_Time_DT = m_Start_Time_DT
            m_OldNewPrice = m_NewPrice
            m_OldPriceStore = m_PriceStore
            m_OldCustom = m_Custom
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldDeposit_Item_ID = m_Deposit_Item_ID
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldVendorPartNo = m_VendorPartNo
            m_OldVendor_ID = m_Vendor_ID
            m_OldMin_Qty_NR = m_Min_Qty_NR
            m_OldOrder_Qty_NR = m_Order_Qty_NR
            m_OldCost_Start_Time_DT = m_Cost_Start_Time_DT
            m_OldCost = m_Cost
            m_OldNewCost = m_NewCost
            m_OldPart_ID = m_Part_ID
            m_OldOrder_YN = m_Order_YN
            m_OldOrder_Item_ID = m_Order_Item_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldDept_ID = m_Dept_ID
            m_OldMfg_Type_CD = m_Mfg_Type_CD
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
            m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
            m_OldPLU_TX = m_PLU_TX
            m_OldOverride_Desc_YN = m_Override_Desc_YN
            m_OldScale_Desc_TX = m_Scale_Desc_TX
            m_OldWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
            m_OldUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldIngredients_ID = m_Ingredients_ID
            m_OldShelf_Life_TX = m_Shelf_Life_TX
            m_OldDept_Num_ID = m_Dept_Num_ID
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldTarget_Margin_NR = m_Target_Margin_NR
            m_OldExtra_Cost_NR = m_Extra_Cost_NR
            m_OldFreight_Cost_NR = m_Freight_Cost_NR
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldAmnt_NR = m_Amnt_NR
            m_OldAverage_Margin_Cost_NR = m_Average_Margin_Cost_NR
            m_OldCatalog_Margin_Cost_NR = m_Catalog_Margin_Cost_NR
            m_OldInventory_Qty_NR = m_Inventory_Qty_NR
            m_OldCost_Discount_NR = m_Cost_Discount_NR
            m_OldSugg_Price_NR = m_Sugg_Price_NR
            m_OldSugg_Margin_NR = m_Sugg_Margin_NR
            m_OldUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
            m_OldAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
            m_OldBase_Item_ID = m_Base_Item_ID
            m_OldBase_Item_Name_TX = m_Base_Item_Name_TX
            m_OldCase_Qty_NR = m_Case_Qty_NR
        End If
        ' Set after the snapshot so that a second call sees the edit already open.
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot by writing the fields directly, so no change notifications
    ''' fire for the restored values. When no edit is open the fields are left as they are.
    ''' </summary>
    Overrides Sub CancelEdit()
        ' With no open edit, for example on a second CancelEdit in a row, the restore is skipped.
        ' The previous edit's snapshot is not applied again.
        If Me.m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Desc_TX = m_OldDesc_TX
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Image_Url_TX = m_OldImage_Url_TX
            m_Tax_YN = m_OldTax_YN
            m_Fract_YN = m_OldFract_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_UPC_TX = m_OldUPC_TX
            m_Color = m_OldColor
            m_ItemType = m_OldItemType
            m_Start_Time_DT = m_OldStart_Time_DT
            ' m_NewPrice and m_NewCost are written directly, as are the other fields.
            ' UpdatablePrice, UpdatableCost and NewMargin change value without any notification
            ' from this class.
            m_NewPrice = m_OldNewPrice
            m_PriceStore = m_OldPriceStore
            m_Custom = m_OldCustom
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Deposit_Item_ID = m_OldDeposit_Item_ID
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_VendorPartNo = m_OldVendorPartNo
            m_Vendor_ID = m_OldVendor_ID
            m_Min_Qty_NR = m_OldMin_Qty_NR
            m_Order_Qty_NR = m_OldOrder_Qty_NR
            m_Cost_Start_Time_DT = m_OldCost_Start_Time_DT
            m_Cost = m_OldCost
            m_NewCost = m_OldNewCost
            m_Part_ID = m_OldPart_ID
            m_Order_YN = m_OldOrder_YN
            m_Order_Item_ID = m_OldOrder_Item_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Dept_ID = m_OldDept_ID
            m_Mfg_Type_CD = m_OldMfg_Type_CD
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_CalculateQtyFromPrice_YN = m_OldCalculateQtyFromPrice_YN
            m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
            m_PLU_TX = m_OldPLU_TX
            m_Override_Desc_YN = m_OldOverride_Desc_YN
            m_Scale_Desc_TX = m_OldScale_Desc_TX
            m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
            m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
            m_Ingredients_TX = m_OldIngredients_TX
            m_Ingredients_ID = m_OldIngredients_ID
            m_Shelf_Life_TX = m_OldShelf_Life_TX
            m_Dept_Num_ID = m_OldDept_Num_ID
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_Target_Margin_NR = m_OldTarget_Margin_NR
            m_Extra_Cost_NR = m_OldExtra_Cost_NR
            m_Freight_Cost_NR = m_OldFreight_Cost_NR
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Amnt_NR = m_OldAmnt_NR
            m_Average_Margin_Cost_NR = m_OldAverage_Margin_Cost_NR
            m_Catalog_Margin_Cost_NR = m_OldCatalog_Margin_Cost_NR
            m_Inventory_Qty_NR = m_OldInventory_Qty_NR
            m_Cost_Discount_NR = m_OldCost_Discount_NR
            m_Sugg_Price_NR = m_OldSugg_Price_NR
            m_Sugg_Margin_NR = m_OldSugg_Margin_NR
            m_Update_Base_Case_Costs_YN = m_OldUpdate_Base_Case_Costs_YN
            m_Auto_Update_Cost_YN = m_OldAuto_Update_Cost_YN
            m_Base_Item_ID = m_OldBase_Item_ID
            m_Base_Item_Name_TX = m_OldBase_Item_Name_TX
            m_Case_Qty_NR = m_OldCase_Qty_NR
        End If
        ' A row still marked new is removed from its parent list on cancel, even when no edit was
        ' open. This runs after the restore, so the removed row already holds its pre-edit values.
        If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then
            ' Remove is called while m_Editing is still True. The flag is only cleared after
            ' Remove returns.
            Me.m_ParentList.Remove(Me)
        End If
        ' Closes the edit so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' Identity carried to and from the transfer object. GetDto copies it out and LoadDataFromDto
    ''' copies it in; GetClone does not copy it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' No change check and no notification. Every assignment is stored, and GetDto and
    ''' LoadDataFromDto move it unchanged.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Last transfer object loaded or built. GetDto replaces it on every call, and GetChildDtos and
    ''' LoadDataInChildDtos write and read its CaseCostDtls.
    ''' </summary>
    Private m_Dto As dtoCaseCostTool

    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Every nullable setter in this class follows one pattern. The field is assigned and
    ''' PropertyChanged raised only on a real change: Nothing to a value, a value to Nothing, or one
    ''' value to a different one. Assigning an equal value is ignored silently. Decimal equality
    ''' ignores scale, so writing 1.00 over a stored 1.0 keeps 1.0 and raises nothing.
    ''' </summary>
    Property Item_ID() As System.Nullable(Of Decimal)
        Get
            ' Returning Nothing or .Value both convert back into a Nullable(Of Decimal), so this
            ' getter gives the same result as returning the field. Every nullable getter in the
            ' class has this shape.
            If (Not m_Item_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' The plain And evaluates both operands. Both are HasValue reads, so the lack of
            ' short-circuiting has no effect here or in the other setters.
            If (Value.HasValue And Not m_Item_ID.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And Not Value.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Private m_Name_TX As String
    ''' <summary>
    ''' Every string setter in this class treats Nothing and "" as the same. Assigning one over the
    ''' other stores nothing and raises nothing, so a field that starts as Nothing stays Nothing
    ''' when given "". Replacing text with "" stores "", not Nothing. The third branch uses
    ''' String.Equals, which is ordinal and case-sensitive, so "y" written over "Y" counts as a
    ''' change and is stored.
    ''' </summary>
    Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' IsNullOrEmpty treats whitespace as text. Writing "  " over Nothing is stored and
            ' raises a change, unlike writing "".
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Private m_Desc_TX As String
    Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX)) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value)) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not Value.Equals(m_Desc_TX)) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property

    Private m_Style_TX As String
    Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX)) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value)) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX)) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    Private m_Size_TX As String
    Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value)) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX)) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    Private m_Color_ID As System.Nullable(Of Decimal)
    Property Color_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Color_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Color_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Color_ID.HasValue) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf (m_Color_ID.HasValue And Not Value.HasValue) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf (Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Equals(m_Color_ID)) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Mfg_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Mfg_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Mfg_ID.HasValue) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (m_Mfg_ID.HasValue And Not Value.HasValue) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID)) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' Drives BaseCase_Qty_NR: any value other than Nothing or "CASE" makes that property read
    ''' "Base Item".
    ''' </summary>
    Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            ' Only "Ref_Item_CD" is named in the notification. BaseCase_Qty_NR switches between
            ' label and number on this value but gets no notification of its own from this class.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    Private m_Image_Url_TX As String
    Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Image_Url_TX)) Then
                m_Image_Url_TX = Value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(Value)) Then
                m_Image_Url_TX = Value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) AndAlso Not Value.Equals(m_Image_Url_TX)) Then
                m_Image_Url_TX = Value
                NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set
    End Property

    Private m_Tax_YN As String
    Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            ' No computed property here reads Tax_YN or the three tax ids. TotalCost and both
            ' margins are figured without tax.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN)) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value)) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not Value.Equals(m_Tax_YN)) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property

    Private m_Fract_YN As String
    Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fract_YN)) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(Value)) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) AndAlso Not Value.Equals(m_Fract_YN)) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property

    Private m_Prompt_For_Price_YN As String
    Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN)) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(Value)) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso Not Value.Equals(m_Prompt_For_Price_YN)) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property

    Private m_POS_Discountable_YN As String
    Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_POS_Discountable_YN)) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(Value)) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso Not Value.Equals(m_POS_Discountable_YN)) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property

    Private m_Variable_Weight_YN As String
    Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Variable_Weight_YN)) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(Value)) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso Not Value.Equals(m_Variable_Weight_YN)) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property

    Private m_Food_Stamps_YN As String
    Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Food_Stamps_YN)) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(Value)) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not Value.Equals(m_Food_Stamps_YN)) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property

    Private m_Rain_Check_YN As String
    Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Rain_Check_YN)) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(Value)) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso Not Value.Equals(m_Rain_Check_YN)) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' DateTime equality compares ticks only. A value that differs from the stored one only in its
    ''' Kind is therefore not stored and raises nothing. The same holds for every DateTime property
    ''' here.
    ''' </summary>
    Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If (Not m_Creat_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not m_Creat_DT.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT)) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Private m_Mod_DT As System.Nullable(Of DateTime)
    Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If (Not m_Mod_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT)) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Private m_Activ_YN As String
    Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Private m_UPC_TX As String
    Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            ' The third branch compares ordinally, so leading zeros and spaces count. "0123"
            ' written over "123" is stored and raises a change.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    Private m_Color As String
    Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal Value As String)
            ' Color is text held apart from Color_ID. Nothing in this class keeps the two in step,
            ' so setting one leaves the other as it was.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color)) Then
                m_Color = Value
                NotifyPropertyChanged("Color")
            ElseIf (Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(Value)) Then
                m_Color = Value
                NotifyPropertyChanged("Color")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color) AndAlso Not Value.Equals(m_Color)) Then
                m_Color = Value
                NotifyPropertyChanged("Color")
            End If
        End Set
    End Property

    Private m_ItemType As String
    Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(ByVal Value As String)
            ' ItemType is stored independently of Ref_Item_CD. Only Ref_Item_CD drives
            ' BaseCase_Qty_NR.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemType)) Then
                m_ItemType = Value
                NotifyPropertyChanged("ItemType")
            ElseIf (Not String.IsNullOrEmpty(m_ItemType) And String.IsNullOrEmpty(Value)) Then
                m_ItemType = Value
                NotifyPropertyChanged("ItemType")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemType) AndAlso Not Value.Equals(m_ItemType)) Then
                m_ItemType = Value
                NotifyPropertyChanged("ItemType")
            End If
        End Set
    End Property

    Private m_Start_Time_DT As System.Nullable(Of DateTime)
    Property Start_Time_DT() As System.Nullable(Of DateTime)
        Get
            If (Not m_Start_Time_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Start_Time_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not m_Start_Time_DT.HasValue) Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf (m_Start_Time_DT.HasValue And Not Value.HasValue) Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf (Value.HasValue AndAlso m_Start_Time_DT.HasValue AndAlso Not Value.Equals(m_Start_Time_DT)) Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set
    End Property

    Private m_NewPrice As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Proposed price. When set, it replaces Amnt_NR in UpdatablePrice and is the divisor in the
    ''' first and third NewMargin branches.
    ''' </summary>
    Property NewPrice() As System.Nullable(Of Decimal)
        Get
            If (Not m_NewPrice.HasValue) Then
                Return Nothing
            Else
                Return m_NewPrice.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_NewPrice.HasValue) Then
                ' Only "NewPrice" is named. UpdatablePrice and NewMargin change along with it but
                ' are not named in any notification from this class.
                m_NewPrice = Value
                NotifyPropertyChanged("NewPrice")
            ElseIf (m_NewPrice.HasValue And Not Value.HasValue) Then
                m_NewPrice = Value
                NotifyPropertyChanged("NewPrice")
            ElseIf (Value.HasValue AndAlso m_NewPrice.HasValue AndAlso Not Value.Equals(m_NewPrice)) Then
                m_NewPrice = Value
                NotifyPropertyChanged("NewPrice")
            End If
        End Set
    End Property

    Private m_PriceStore As System.Nullable(Of Decimal)
    Property PriceStore() As System.Nullable(Of Decimal)
        Get
            If (Not m_PriceStore.HasValue) Then
                Return Nothing
            Else
                Return m_PriceStore.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_PriceStore.HasValue) Then
                m_PriceStore = Value
                NotifyPropertyChanged("PriceStore")
            ElseIf (m_PriceStore.HasValue And Not Value.HasValue) Then
                m_PriceStore = Value
                NotifyPropertyChanged("PriceStore")
            ElseIf (Value.HasValue AndAlso m_PriceStore.HasValue AndAlso Not Value.Equals(m_PriceStore)) Then
                m_PriceStore = Value
                NotifyPropertyChanged("PriceStore")
            End If
        End Set
    End Property

    Private m_Custom As String
    Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(ByVal Value As String)
            ' Custom and Ref_Custom_ID are separate fields that nothing here keeps in step.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Custom)) Then
                m_Custom = Value
                NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(Value)) Then
                m_Custom = Value
                NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Custom) AndAlso Not Value.Equals(m_Custom)) Then
                m_Custom = Value
                NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property

    Private m_Ref_Custom_ID As System.Nullable(Of Decimal)
    Property Ref_Custom_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Ref_Custom_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Ref_Custom_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Ref_Custom_ID.HasValue) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (m_Ref_Custom_ID.HasValue And Not Value.HasValue) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (Value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso Not Value.Equals(m_Ref_Custom_ID)) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property

    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Property Ref_Unit_CD() As System.Nullable(Of Decimal)
        Get
            If (Not m_Ref_Unit_CD.HasValue) Then
                Return Nothing
            Else
                Return m_Ref_Unit_CD.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Ref_Unit_CD.HasValue) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf (m_Ref_Unit_CD.HasValue And Not Value.HasValue) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf (Value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(m_Ref_Unit_CD)) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    Private m_Unit_Name_TX As String
    Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Unit_Name_TX and Ref_Unit_CD are set independently; changing the code does not
            ' change this text.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    Private m_Deposit_Item_ID As System.Nullable(Of Decimal)
    Property Deposit_Item_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Deposit_Item_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Deposit_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Deposit_Item_ID.HasValue) Then
                m_Deposit_Item_ID = Value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf (m_Deposit_Item_ID.HasValue And Not Value.HasValue) Then
                m_Deposit_Item_ID = Value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf (Value.HasValue AndAlso m_Deposit_Item_ID.HasValue AndAlso Not Value.Equals(m_Deposit_Item_ID)) Then
                m_Deposit_Item_ID = Value
                NotifyPropertyChanged("Deposit_Item_ID")
            End If
        End Set
    End Property

    Private m_Tax1_ID As System.Nullable(Of Decimal)
    Property Tax1_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Tax1_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Tax1_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Tax1_ID.HasValue) Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf (m_Tax1_ID.HasValue And Not Value.HasValue) Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf (Value.HasValue AndAlso m_Tax1_ID.HasValue AndAlso Not Value.Equals(m_Tax1_ID)) Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
            End If
        End Set
    End Property

    Private m_Tax2_ID As System.Nullable(Of Decimal)
    Property Tax2_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Tax2_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Tax2_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Tax2_ID.HasValue) Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf (m_Tax2_ID.HasValue And Not Value.HasValue) Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf (Value.HasValue AndAlso m_Tax2_ID.HasValue AndAlso Not Value.Equals(m_Tax2_ID)) Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
            End If
        End Set
    End Property

    Private m_Tax3_ID As System.Nullable(Of Decimal)
    Property Tax3_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Tax3_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Tax3_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Tax3_ID.HasValue) Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf (m_Tax3_ID.HasValue And Not Value.HasValue) Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf (Value.HasValue AndAlso m_Tax3_ID.HasValue AndAlso Not Value.Equals(m_Tax3_ID)) Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            End If
        End Set
    End Property

    Private m_VendorPartNo As String
    Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_VendorPartNo)) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(Value)) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso Not Value.Equals(m_VendorPartNo)) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property

    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Vendor_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Vendor_ID.HasValue) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf (m_Vendor_ID.HasValue And Not Value.HasValue) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf (Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID)) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    Private m_Min_Qty_NR As System.Nullable(Of Decimal)
    Property Min_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Min_Qty_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Min_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Min_Qty_NR.HasValue) Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf (m_Min_Qty_NR.HasValue And Not Value.HasValue) Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf (Value.HasValue AndAlso m_Min_Qty_NR.HasValue AndAlso Not Value.Equals(m_Min_Qty_NR)) Then
                m_Min_Qty_NR = Value
                NotifyPropertyChanged("Min_Qty_NR")
            End If
        End Set
    End Property

    Private m_Order_Qty_NR As System.Nullable(Of Decimal)
    Property Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Order_Qty_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Order_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Order_Qty_NR.HasValue) Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf (m_Order_Qty_NR.HasValue And Not Value.HasValue) Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf (Value.HasValue AndAlso m_Order_Qty_NR.HasValue AndAlso Not Value.Equals(m_Order_Qty_NR)) Then
                m_Order_Qty_NR = Value
                NotifyPropertyChanged("Order_Qty_NR")
            End If
        End Set
    End Property

    Private m_Cost_Start_Time_DT As System.Nullable(Of DateTime)
    Property Cost_Start_Time_DT() As System.Nullable(Of DateTime)
        Get
            If (Not m_Cost_Start_Time_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Cost_Start_Time_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If (Value.HasValue And Not m_Cost_Start_Time_DT.HasValue) Then
                m_Cost_Start_Time_DT = Value
                NotifyPropertyChanged("Cost_Start_Time_DT")
            ElseIf (m_Cost_Start_Time_DT.HasValue And Not Value.HasValue) Then
                m_Cost_Start_Time_DT = Value
                NotifyPropertyChanged("Cost_Start_Time_DT")
            ElseIf (Value.HasValue AndAlso m_Cost_Start_Time_DT.HasValue AndAlso Not Value.Equals(m_Cost_Start_Time_DT)) Then
                m_Cost_Start_Time_DT = Value
                NotifyPropertyChanged("Cost_Start_Time_DT")
            End If
        End Set
    End Property

    Private m_Cost As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Current case cost, the base of TotalCost, Cost_Diff_Dol and Cost_Diff_Per. UpdatableCost
    ''' never writes it.
    ''' </summary>
    Property Cost() As System.Nullable(Of Decimal)
        Get
            If (Not m_Cost.HasValue) Then
                Return Nothing
            Else
                Return m_Cost.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Cost.HasValue) Then
                ' Only "Cost" is named. TotalCost, UpdatableCost (while NewCost is Nothing),
                ' Cost_Diff_Dol, Cost_Diff_Per, CurrentMargin and NewMargin all move with this
                ' value without their own notification.
                m_Cost = Value
                NotifyPropertyChanged("Cost")
            ElseIf (m_Cost.HasValue And Not Value.HasValue) Then
                m_Cost = Value
                NotifyPropertyChanged("Cost")
            ElseIf (Value.HasValue AndAlso m_Cost.HasValue AndAlso Not Value.Equals(m_Cost)) Then
                m_Cost = Value
                NotifyPropertyChanged("Cost")
            End If
        End Set
    End Property

    Private m_NewCost As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Proposed case cost. It is written by UpdatableCost and read by NewTotalCost, Base_Unit_Cost
    ''' and the cost differences. Its setter names only "NewCost" in the change notification.
    ''' </summary>
    Property NewCost() As System.Nullable(Of Decimal)
        Get
            If (Not m_NewCost.HasValue) Then
                Return Nothing
            Else
                Return m_NewCost.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_NewCost.HasValue) Then
                m_NewCost = Value
                NotifyPropertyChanged("NewCost")
            ElseIf (m_NewCost.HasValue And Not Value.HasValue) Then
                m_NewCost = Value
                NotifyPropertyChanged("NewCost")
            ElseIf (Value.HasValue AndAlso m_NewCost.HasValue AndAlso Not Value.Equals(m_NewCost)) Then
                m_NewCost = Value
                NotifyPropertyChanged("NewCost")
            End If
        End Set
    End Property

    Private m_Part_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Also returned by PkId as this object's key.
    ''' </summary>
    Property Part_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Part_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Part_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Part_ID.HasValue) Then
                ' Changing Part_ID changes PkId, but only "Part_ID" is named in the notification.
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf (m_Part_ID.HasValue And Not Value.HasValue) Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf (Value.HasValue AndAlso m_Part_ID.HasValue AndAlso Not Value.Equals(m_Part_ID)) Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property

    Private m_Order_YN As String
    Property Order_YN() As String
        Get
            Return m_Order_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Order_YN)) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Order_YN) And String.IsNullOrEmpty(Value)) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Order_YN) AndAlso Not Value.Equals(m_Order_YN)) Then
                m_Order_YN = Value
                NotifyPropertyChanged("Order_YN")
            End If
        End Set
    End Property

    Private m_Order_Item_ID As System.Nullable(Of Decimal)
    Property Order_Item_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Order_Item_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Order_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Order_Item_ID.HasValue) Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf (m_Order_Item_ID.HasValue And Not Value.HasValue) Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf (Value.HasValue AndAlso m_Order_Item_ID.HasValue AndAlso Not Value.Equals(m_Order_Item_ID)) Then
                m_Order_Item_ID = Value
                NotifyPropertyChanged("Order_Item_ID")
            End If
        End Set
    End Property

    Private m_Category_ID As System.Nullable(Of Decimal)
    Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Category_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Category_ID.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (m_Category_ID.HasValue And Not Value.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID)) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Sub_Category_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Sub_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Sub_Category_ID.HasValue) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (m_Sub_Category_ID.HasValue And Not Value.HasValue) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID)) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    Private m_Dept_ID As System.Nullable(Of Decimal)
    Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Dept_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Dept_ID.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (m_Dept_ID.HasValue And Not Value.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID)) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Private m_Mfg_Type_CD As System.Nullable(Of Decimal)
    Property Mfg_Type_CD() As System.Nullable(Of Decimal)
        Get
            If (Not m_Mfg_Type_CD.HasValue) Then
                Return Nothing
            Else
                Return m_Mfg_Type_CD.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Mfg_Type_CD.HasValue) Then
                m_Mfg_Type_CD = Value
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf (m_Mfg_Type_CD.HasValue And Not Value.HasValue) Then
                m_Mfg_Type_CD = Value
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf (Value.HasValue AndAlso m_Mfg_Type_CD.HasValue AndAlso Not Value.Equals(m_Mfg_Type_CD)) Then
                m_Mfg_Type_CD = Value
                NotifyPropertyChanged("Mfg_Type_CD")
            End If
        End Set
    End Property

    Private m_Discontinued_YN As String
    Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN)) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value)) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso Not Value.Equals(m_Discontinued_YN)) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property

    Private m_TransmitToScale_YN As String
    Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN)) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf (Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value)) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not Value.Equals(m_TransmitToScale_YN)) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property

    Private m_CalculateQtyFromPrice_YN As String
    Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN)) Then
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf (Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(Value)) Then
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) AndAlso Not Value.Equals(m_CalculateQtyFromPrice_YN)) Then
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            End If
        End Set
    End Property

    Private m_SendSpecialPrices_YN As String
    Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN)) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf (Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(Value)) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) AndAlso Not Value.Equals(m_SendSpecialPrices_YN)) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            End If
        End Set
    End Property

    Private m_PLU_TX As String
    Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX)) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value)) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not Value.Equals(m_PLU_TX)) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property

    Private m_Override_Desc_YN As String
    Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Override_Desc_YN)) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(Value)) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Override_Desc_YN) AndAlso Not Value.Equals(m_Override_Desc_YN)) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            End If
        End Set
    End Property

    Private m_Scale_Desc_TX As String
    Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scale_Desc_TX)) Then
                m_Scale_Desc_TX = Value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Scale_Desc_TX) And String.IsNullOrEmpty(Value)) Then
                m_Scale_Desc_TX = Value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Scale_Desc_TX) AndAlso Not Value.Equals(m_Scale_Desc_TX)) Then
                m_Scale_Desc_TX = Value
                NotifyPropertyChanged("Scale_Desc_TX")
            End If
        End Set
    End Property

    Private m_Wrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Property Wrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Wrapped_Tare_Wght_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Wrapped_Tare_Wght_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Wrapped_Tare_Wght_NR.HasValue) Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf (m_Wrapped_Tare_Wght_NR.HasValue And Not Value.HasValue) Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf (Value.HasValue AndAlso m_Wrapped_Tare_Wght_NR.HasValue AndAlso Not Value.Equals(m_Wrapped_Tare_Wght_NR)) Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            End If
        End Set
    End Property

    Private m_Unwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Property Unwrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Unwrapped_Tare_Wght_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Unwrapped_Tare_Wght_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Unwrapped_Tare_Wght_NR.HasValue) Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf (m_Unwrapped_Tare_Wght_NR.HasValue And Not Value.HasValue) Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf (Value.HasValue AndAlso m_Unwrapped_Tare_Wght_NR.HasValue AndAlso Not Value.Equals(m_Unwrapped_Tare_Wght_NR)) Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            End If
        End Set
    End Property

    Private m_Ingredients_TX As String
    Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            ' Ingredients_TX and Ingredients_ID are separate fields that nothing in this class
            ' keeps in step.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredients_TX)) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(Value)) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not Value.Equals(m_Ingredients_TX)) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property

    Private m_Ingredients_ID As System.Nullable(Of Decimal)
    Property Ingredients_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Ingredients_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Ingredients_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Ingredients_ID.HasValue) Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf (m_Ingredients_ID.HasValue And Not Value.HasValue) Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf (Value.HasValue AndAlso m_Ingredients_ID.HasValue AndAlso Not Value.Equals(m_Ingredients_ID)) Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            End If
        End Set
    End Property

    Private m_Shelf_Life_TX As String
    Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Life_TX)) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(Value)) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX) AndAlso Not Value.Equals(m_Shelf_Life_TX)) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            End If
        End Set
    End Property

    Private m_Dept_Num_ID As System.Nullable(Of Decimal)
    Property Dept_Num_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Dept_Num_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Dept_Num_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Dept_Num_ID.HasValue) Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf (m_Dept_Num_ID.HasValue And Not Value.HasValue) Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf (Value.HasValue AndAlso m_Dept_Num_ID.HasValue AndAlso Not Value.Equals(m_Dept_Num_ID)) Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            End If
        End Set
    End Property

    Private m_Product_Life_TX As String
    Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Life_TX)) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(Value)) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX) AndAlso Not Value.Equals(m_Product_Life_TX)) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            End If
        End Set
    End Property

    Private m_Target_Margin_NR As System.Nullable(Of Decimal)
    Property Target_Margin_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Target_Margin_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Target_Margin_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Target_Margin_NR.HasValue) Then
                ' No computed property reads Target_Margin_NR. NewMargin is not compared against
                ' this target anywhere in the class.
                m_Target_Margin_NR = Value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf (m_Target_Margin_NR.HasValue And Not Value.HasValue) Then
                m_Target_Margin_NR = Value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf (Value.HasValue AndAlso m_Target_Margin_NR.HasValue AndAlso Not Value.Equals(m_Target_Margin_NR)) Then
                m_Target_Margin_NR = Value
                NotifyPropertyChanged("Target_Margin_NR")
            End If
        End Set
    End Property

    Private m_Extra_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Added undiscounted to both TotalCost and NewTotalCost. Base_Extra_Cost divides it by
    ''' Case_Qty_NR.
    ''' </summary>
    Property Extra_Cost_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Extra_Cost_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Extra_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Extra_Cost_NR.HasValue) Then
                ' Only "Extra_Cost_NR" is named. TotalCost, NewTotalCost, Base_Extra_Cost,
                ' CurrentMargin and NewMargin all change with it.
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf (m_Extra_Cost_NR.HasValue And Not Value.HasValue) Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            ElseIf (Value.HasValue AndAlso m_Extra_Cost_NR.HasValue AndAlso Not Value.Equals(m_Extra_Cost_NR)) Then
                m_Extra_Cost_NR = Value
                NotifyPropertyChanged("Extra_Cost_NR")
            End If
        End Set
    End Property

    Private m_Freight_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Added undiscounted to both TotalCost and NewTotalCost. Base_Freight_Cost divides it by
    ''' Case_Qty_NR.
    ''' </summary>
    Property Freight_Cost_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Freight_Cost_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Freight_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Freight_Cost_NR.HasValue) Then
                ' Only "Freight_Cost_NR" is named. TotalCost, NewTotalCost, Base_Freight_Cost,
                ' CurrentMargin and NewMargin change with it unnamed.
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf (m_Freight_Cost_NR.HasValue And Not Value.HasValue) Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            ElseIf (Value.HasValue AndAlso m_Freight_Cost_NR.HasValue AndAlso Not Value.Equals(m_Freight_Cost_NR)) Then
                m_Freight_Cost_NR = Value
                NotifyPropertyChanged("Freight_Cost_NR")
            End If
        End Set
    End Property

    Private m_Reg_Price_NR As System.Nullable(Of Decimal)
    Property Reg_Price_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Reg_Price_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Reg_Price_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Reg_Price_NR.HasValue) Then
                ' Reg_Price_NR is stored only. The margin figures divide by Amnt_NR or NewPrice,
                ' never by this value.
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (m_Reg_Price_NR.HasValue And Not Value.HasValue) Then
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (Value.HasValue AndAlso m_Reg_Price_NR.HasValue AndAlso Not Value.Equals(m_Reg_Price_NR)) Then
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            End If
        End Set
    End Property

    Private m_Amnt_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Current price. It is the divisor of CurrentMargin, the read-side fallback of UpdatablePrice,
    ''' and the price NewMargin uses when only the cost changes.
    ''' </summary>
    Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Amnt_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Amnt_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Amnt_NR.HasValue) Then
                ' Only "Amnt_NR" is named in the notification, not the margins that divide by it.
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (m_Amnt_NR.HasValue And Not Value.HasValue) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR)) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    Private m_Average_Margin_Cost_NR As System.Nullable(Of Decimal)
    Property Average_Margin_Cost_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Average_Margin_Cost_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Average_Margin_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Average_Margin_Cost_NR.HasValue) Then
                ' Stored and transferred only; TotalCost and the margins in this class do not use
                ' it.
                m_Average_Margin_Cost_NR = Value
                NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf (m_Average_Margin_Cost_NR.HasValue And Not Value.HasValue) Then
                m_Average_Margin_Cost_NR = Value
                NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf (Value.HasValue AndAlso m_Average_Margin_Cost_NR.HasValue AndAlso Not Value.Equals(m_Average_Margin_Cost_NR)) Then
                m_Average_Margin_Cost_NR = Value
                NotifyPropertyChanged("Average_Margin_Cost_NR")
            End If
        End Set
    End Property

    Private m_Catalog_Margin_Cost_NR As System.Nullable(Of Decimal)
    Property Catalog_Margin_Cost_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Catalog_Margin_Cost_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Catalog_Margin_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Catalog_Margin_Cost_NR.HasValue) Then
                m_Catalog_Margin_Cost_NR = Value
                NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf (m_Catalog_Margin_Cost_NR.HasValue And Not Value.HasValue) Then
                m_Catalog_Margin_Cost_NR = Value
                NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf (Value.HasValue AndAlso m_Catalog_Margin_Cost_NR.HasValue AndAlso Not Value.Equals(m_Catalog_Margin_Cost_NR)) Then
                m_Catalog_Margin_Cost_NR = Value
                NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            End If
        End Set
    End Property

    Private m_Inventory_Qty_NR As System.Nullable(Of Decimal)
    Property Inventory_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Inventory_Qty_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Inventory_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Inventory_Qty_NR.HasValue) Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (m_Inventory_Qty_NR.HasValue And Not Value.HasValue) Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (Value.HasValue AndAlso m_Inventory_Qty_NR.HasValue AndAlso Not Value.Equals(m_Inventory_Qty_NR)) Then
                m_Inventory_Qty_NR = Value
                NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property

    Private m_Cost_Discount_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Fraction taken off Cost in TotalCost and off NewCost in NewTotalCost; for example 0.10 for
    ''' 10%. It is applied to neither extra nor freight.
    ''' </summary>
    Property Cost_Discount_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Cost_Discount_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Cost_Discount_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Cost_Discount_NR.HasValue) Then
                ' Only "Cost_Discount_NR" is named. Changing it moves TotalCost, NewTotalCost and
                ' the margins, but not Base_Unit_Cost, Base_Extra_Cost or Base_Freight_Cost, which
                ' apply no discount.
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf (m_Cost_Discount_NR.HasValue And Not Value.HasValue) Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            ElseIf (Value.HasValue AndAlso m_Cost_Discount_NR.HasValue AndAlso Not Value.Equals(m_Cost_Discount_NR)) Then
                m_Cost_Discount_NR = Value
                NotifyPropertyChanged("Cost_Discount_NR")
            End If
        End Set
    End Property

    Private m_Sugg_Price_NR As System.Nullable(Of Decimal)
    Property Sugg_Price_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Sugg_Price_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Sugg_Price_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Sugg_Price_NR.HasValue) Then
                ' Sugg_Price_NR and Sugg_Margin_NR are stored only. No property here derives them
                ' or compares against them.
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf (m_Sugg_Price_NR.HasValue And Not Value.HasValue) Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            ElseIf (Value.HasValue AndAlso m_Sugg_Price_NR.HasValue AndAlso Not Value.Equals(m_Sugg_Price_NR)) Then
                m_Sugg_Price_NR = Value
                NotifyPropertyChanged("Sugg_Price_NR")
            End If
        End Set
    End Property

    Private m_Sugg_Margin_NR As System.Nullable(Of Decimal)
    Property Sugg_Margin_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Sugg_Margin_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Sugg_Margin_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Sugg_Margin_NR.HasValue) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf (m_Sugg_Margin_NR.HasValue And Not Value.HasValue) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            ElseIf (Value.HasValue AndAlso m_Sugg_Margin_NR.HasValue AndAlso Not Value.Equals(m_Sugg_Margin_NR)) Then
                m_Sugg_Margin_NR = Value
                NotifyPropertyChanged("Sugg_Margin_NR")
            End If
        End Set
    End Property

    Private m_Update_Base_Case_Costs_YN As String
    ''' <summary>
    ''' Raw flag. Update_Base_Case_Costs reads it with "N" in place of Nothing.
    ''' </summary>
    Property Update_Base_Case_Costs_YN() As String
        Get
            Return m_Update_Base_Case_Costs_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN)) Then
                ' The notification names "Update_Base_Case_Costs_YN", not the
                ' Update_Base_Case_Costs property that reads it with the "N" default.
                m_Update_Base_Case_Costs_YN = Value
                NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) And String.IsNullOrEmpty(Value)) Then
                m_Update_Base_Case_Costs_YN = Value
                NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) AndAlso Not Value.Equals(m_Update_Base_Case_Costs_YN)) Then
                m_Update_Base_Case_Costs_YN = Value
                NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            End If
        End Set
    End Property

    Private m_Auto_Update_Cost_YN As String
    ''' <summary>
    ''' Raw flag. Auto_Update_Cost reads it with "N" in place of Nothing.
    ''' </summary>
    Property Auto_Update_Cost_YN() As String
        Get
            Return m_Auto_Update_Cost_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Auto_Update_Cost_YN)) Then
                ' Names the raw "Auto_Update_Cost_YN" only. Auto_Update_Cost, which shows this
                ' value or "N", gets no notification of its own.
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) And String.IsNullOrEmpty(Value)) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) AndAlso Not Value.Equals(m_Auto_Update_Cost_YN)) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            End If
        End Set
    End Property

    Private m_Base_Item_ID As System.Nullable(Of Decimal)
    Property Base_Item_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Base_Item_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Base_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Base_Item_ID.HasValue) Then
                m_Base_Item_ID = Value
                NotifyPropertyChanged("Base_Item_ID")
            ElseIf (m_Base_Item_ID.HasValue And Not Value.HasValue) Then
                m_Base_Item_ID = Value
                NotifyPropertyChanged("Base_Item_ID")
            ElseIf (Value.HasValue AndAlso m_Base_Item_ID.HasValue AndAlso Not Value.Equals(m_Base_Item_ID)) Then
                m_Base_Item_ID = Value
                NotifyPropertyChanged("Base_Item_ID")
            End If
        End Set
    End Property

    Private m_Base_Item_Name_TX As String
    Property Base_Item_Name_TX() As String
        Get
            Return m_Base_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Base_Item_Name_TX is independent of Base_Item_ID. Changing the id does not refresh
            ' this name.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Base_Item_Name_TX)) Then
                m_Base_Item_Name_TX = Value
                NotifyPropertyChanged("Base_Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Base_Item_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Base_Item_Name_TX = Value
                NotifyPropertyChanged("Base_Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Base_Item_Name_TX) AndAlso Not Value.Equals(m_Base_Item_Name_TX)) Then
                m_Base_Item_Name_TX = Value
                NotifyPropertyChanged("Base_Item_Name_TX")
            End If
        End Set
    End Property

    Private m_Case_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Divisor for the Base_*_Cost properties. A value of 0 or below, or Nothing, makes those read
    ''' 0.
    ''' </summary>
    Property Case_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Case_Qty_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Case_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue And Not m_Case_Qty_NR.HasValue) Then
                ' Only "Case_Qty_NR" is named. BaseCase_Qty_NR and the three Base_*_Cost values
                ' change with it unnamed, and writing 0 turns those three to 0 rather than
                ' failing.
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (m_Case_Qty_NR.HasValue And Not Value.HasValue) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (Value.HasValue AndAlso m_Case_Qty_NR.HasValue AndAlso Not Value.Equals(m_Case_Qty_NR)) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the values stored by the last AcceptChanges, not by
    ''' BeginEdit; before the first AcceptChanges they are Nothing. Assigning to the property's own
    ''' name sets its return value.
    ''' </summary>
    ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            OriginalItem_ID = m_OrgItem_ID
        End Get
    End Property

    ReadOnly Property OriginalName_TX() As String
        Get
            ' String originals come straight from the fields. An Org value of "" is returned as ""
            ' here, because the setters' Nothing/"" rule never applies to the snapshot.
            OriginalName_TX = m_OrgName_TX
        End Get
    End Property

    ReadOnly Property OriginalDesc_TX() As String
        Get
            OriginalDesc_TX = m_OrgDesc_TX
        End Get
    End Property

    ReadOnly Property OriginalStyle_TX() As String
        Get
            OriginalStyle_TX = m_OrgStyle_TX
        End Get
    End Property

    ReadOnly Property OriginalSize_TX() As String
        Get
            OriginalSize_TX = m_OrgSize_TX
        End Get
    End Property

    ReadOnly Property OriginalColor_ID() As System.Nullable(Of Decimal)
        Get
            OriginalColor_ID = m_OrgColor_ID
        End Get
    End Property

    ReadOnly Property OriginalMfg_ID() As System.Nullable(Of Decimal)
        Get
            OriginalMfg_ID = m_OrgMfg_ID
        End Get
    End Property

    ReadOnly Property OriginalRef_Item_CD() As String
        Get
            OriginalRef_Item_CD = m_OrgRef_Item_CD
        End Get
    End Property

    ReadOnly Property OriginalImage_Url_TX() As String
        Get
            OriginalImage_Url_TX = m_OrgImage_Url_TX
        End Get
    End Property

    ReadOnly Property OriginalTax_YN() As String
        Get
            OriginalTax_YN = m_OrgTax_YN
        End Get
    End Property

    ReadOnly Property OriginalFract_YN() As String
        Get
            OriginalFract_YN = m_OrgFract_YN
        End Get
    End Property

    ReadOnly Property OriginalPrompt_For_Price_YN() As String
        Get
            OriginalPrompt_For_Price_YN = m_OrgPrompt_For_Price_YN
        End Get
    End Property

    ReadOnly Property OriginalPOS_Discountable_YN() As String
        Get
            OriginalPOS_Discountable_YN = m_OrgPOS_Discountable_YN
        End Get
    End Property

    ReadOnly Property OriginalVariable_Weight_YN() As String
        Get
            OriginalVariable_Weight_YN = m_OrgVariable_Weight_YN
        End Get
    End Property

    ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            OriginalFood_Stamps_YN = m_OrgFood_Stamps_YN
        End Get
    End Property

    ReadOnly Property OriginalRain_Check_YN() As String
        Get
            OriginalRain_Check_YN = m_OrgRain_Check_YN
        End Get
    End Property

    ReadOnly Property OriginalCreat_BY() As String
        Get
            OriginalCreat_BY = m_OrgCreat_BY
        End Get
    End Property

    ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            OriginalCreat_DT = m_OrgCreat_DT
        End Get
    End Property

    ReadOnly Property OriginalMod_BY() As String
        Get
            OriginalMod_BY = m_OrgMod_BY
        End Get
    End Property

    ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            OriginalMod_DT = m_OrgMod_DT
        End Get
    End Property

    ReadOnly Property OriginalActiv_YN() As String
        Get
            OriginalActiv_YN = m_OrgActiv_YN
        End Get
    End Property

    ReadOnly Property OriginalUPC_TX() As String
        Get
            OriginalUPC_TX = m_OrgUPC_TX
        End Get
    End Property

    ReadOnly Property OriginalColor() As String
        Get
            OriginalColor = m_OrgColor
        End Get
    End Property

    ReadOnly Property OriginalItemType() As String
        Get
            OriginalItemType = m_OrgItemType
        End Get
    End Property

    ReadOnly Property OriginalStart_Time_DT() As System.Nullable(Of DateTime)
        Get
            OriginalStart_Time_DT = m_OrgStart_Time_DT
        End Get
    End Property

    ReadOnly Property OriginalNewPrice() As System.Nullable(Of Decimal)
        Get
            ' UpdatablePrice writes NewPrice. A price edit since the last accept therefore shows
            ' as NewPrice differing from this value, while OriginalAmnt_NR and Amnt_NR stay equal.
            OriginalNewPrice = m_OrgNewPrice
        End Get
    End Property

    ReadOnly Property OriginalPriceStore() As System.Nullable(Of Decimal)
        Get
            OriginalPriceStore = m_OrgPriceStore
        End Get
    End Property

    ReadOnly Property OriginalCustom() As String
        Get
            OriginalCustom = m_OrgCustom
        End Get
    End Property

    ReadOnly Property OriginalRef_Custom_ID() As System.Nullable(Of Decimal)
        Get
            OriginalRef_Custom_ID = m_OrgRef_Custom_ID
        End Get
    End Property

    ReadOnly Property OriginalRef_Unit_CD() As System.Nullable(Of Decimal)
        Get
            OriginalRef_Unit_CD = m_OrgRef_Unit_CD
        End Get
    End Property

    ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            OriginalUnit_Name_TX = m_OrgUnit_Name_TX
        End Get
    End Property

    ReadOnly Property OriginalDeposit_Item_ID() As System.Nullable(Of Decimal)
        Get
            OriginalDeposit_Item_ID = m_OrgDeposit_Item_ID
        End Get
    End Property

    ReadOnly Property OriginalTax1_ID() As System.Nullable(Of Decimal)
        Get
            OriginalTax1_ID = m_OrgTax1_ID
        End Get
    End Property

    ReadOnly Property OriginalTax2_ID() As System.Nullable(Of Decimal)
        Get
            OriginalTax2_ID = m_OrgTax2_ID
        End Get
    End Property

    ReadOnly Property OriginalTax3_ID() As System.Nullable(Of Decimal)
        Get
            OriginalTax3_ID = m_OrgTax3_ID
        End Get
    End Property

    ReadOnly Property OriginalVendorPartNo() As String
        Get
            OriginalVendorPartNo = m_OrgVendorPartNo
        End Get
    End Property

    ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            OriginalVendor_ID = m_OrgVendor_ID
        End Get
    End Property

    ReadOnly Property OriginalMin_Qty_NR() As System.Nullable(Of Decimal)
        Get
            OriginalMin_Qty_NR = m_OrgMin_Qty_NR
        End Get
    End Property

    ReadOnly Property OriginalOrder_Qty_NR() As System.Nullable(Of Decimal)
        Get
            OriginalOrder_Qty_NR = m_OrgOrder_Qty_NR
        End Get
    End Property

    ReadOnly Property OriginalCost_Start_Time_DT() As System.Nullable(Of DateTime)
        Get
            OriginalCost_Start_Time_DT = m_OrgCost_Start_Time_DT
        End Get
    End Property

    ''' <summary>
    ''' Cost as of the last AcceptChanges. Cost_Diff_Dol compares NewCost with the present Cost, not
    ''' with this value.
    ''' </summary>
    ReadOnly Property OriginalCost() As System.Nullable(Of Decimal)
        Get
            OriginalCost = m_OrgCost
        End Get
    End Property

    ReadOnly Property OriginalNewCost() As System.Nullable(Of Decimal)
        Get
            ' UpdatableCost writes NewCost. A cost edit since the last accept shows as NewCost
            ' differing from this value; OriginalCost and Cost stay equal.
            OriginalNewCost = m_OrgNewCost
        End Get
    End Property

    ReadOnly Property OriginalPart_ID() As System.Nullable(Of Decimal)
        Get
            OriginalPart_ID = m_OrgPart_ID
        End Get
    End Property

    ReadOnly Property OriginalOrder_YN() As String
        Get
            OriginalOrder_YN = m_OrgOrder_YN
        End Get
    End Property

    ReadOnly Property OriginalOrder_Item_ID() As System.Nullable(Of Decimal)
        Get
            OriginalOrder_Item_ID = m_OrgOrder_Item_ID
        End Get
    End Property

    ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            OriginalCategory_ID = m_OrgCategory_ID
        End Get
    End Property

    ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
        Get
            OriginalSub_Category_ID = m_OrgSub_Category_ID
        End Get
    End Property

    ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            OriginalDept_ID = m_OrgDept_ID
        End Get
    End Property

    ReadOnly Property OriginalMfg_Type_CD() As System.Nullable(Of Decimal)
        Get
            OriginalMfg_Type_CD = m_OrgMfg_Type_CD
        End Get
    End Property

    ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            OriginalDiscontinued_YN = m_OrgDiscontinued_YN
        End Get
    End Property

    ReadOnly Property OriginalTransmitToScale_YN() As String
        Get
            OriginalTransmitToScale_YN = m_OrgTransmitToScale_YN
        End Get
    End Property

    ReadOnly Property OriginalCalculateQtyFromPrice_YN() As String
        Get
            OriginalCalculateQtyFromPrice_YN = m_OrgCalculateQtyFromPrice_YN
        End Get
    End Property

    ReadOnly Property OriginalSendSpecialPrices_YN() As String
        Get
            OriginalSendSpecialPrices_YN = m_OrgSendSpecialPrices_YN
        End Get
    End Property

    ReadOnly Property OriginalPLU_TX() As String
        Get
            OriginalPLU_TX = m_OrgPLU_TX
        End Get
    End Property

    ReadOnly Property OriginalOverride_Desc_YN() As String
        Get
            OriginalOverride_Desc_YN = m_OrgOverride_Desc_YN
        End Get
    End Property

    ReadOnly Property OriginalScale_Desc_TX() As String
        Get
            OriginalScale_Desc_TX = m_OrgScale_Desc_TX
        End Get
    End Property

    ReadOnly Property OriginalWrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            OriginalWrapped_Tare_Wght_NR = m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property

    ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            OriginalUnwrapped_Tare_Wght_NR = m_OrgUnwrapped_Tare_Wght_NR
        End Get
    End Property

    ReadOnly Property OriginalIngredients_TX() As String
        Get
            OriginalIngredients_TX = m_OrgIngredients_TX
        End Get
    End Property

    ReadOnly Property OriginalIngredients_ID() As System.Nullable(Of Decimal)
        Get
            OriginalIngredients_ID = m_OrgIngredients_ID
        End Get
    End Property

    ReadOnly Property OriginalShelf_Life_TX() As String
        Get
            OriginalShelf_Life_TX = m_OrgShelf_Life_TX
        End Get
    End Property

    ReadOnly Property OriginalDept_Num_ID() As System.Nullable(Of Decimal)
        Get
            OriginalDept_Num_ID = m_OrgDept_Num_ID
        End Get
    End Property

    ReadOnly Property OriginalProduct_Life_TX() As String
        Get
            OriginalProduct_Life_TX = m_OrgProduct_Life_TX
        End Get
    End Property

    ReadOnly Property OriginalTarget_Margin_NR() As System.Nullable(Of Decimal)
        Get
            OriginalTarget_Margin_NR = m_OrgTarget_Margin_NR
        End Get
    End Property

    ReadOnly Property OriginalExtra_Cost_NR() As System.Nullable(Of Decimal)
        Get
            OriginalExtra_Cost_NR = m_OrgExtra_Cost_NR
        End Get
    End Property

    ReadOnly Property OriginalFreight_Cost_NR() As System.Nullable(Of Decimal)
        Get
            OriginalFreight_Cost_NR = m_OrgFreight_Cost_NR
        End Get
    End Property

    ReadOnly Property OriginalReg_Price_NR() As System.Nullable(Of Decimal)
        Get
            OriginalReg_Price_NR = m_OrgReg_Price_NR
        End Get
    End Property

    ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            OriginalAmnt_NR = m_OrgAmnt_NR
        End Get
    End Property

    ReadOnly Property OriginalAverage_Margin_Cost_NR() As System.Nullable(Of Decimal)
        Get
            OriginalAverage_Margin_Cost_NR = m_OrgAverage_Margin_Cost_NR
        End Get
    End Property

    ReadOnly Property OriginalCatalog_Margin_Cost_NR() As System.Nullable(Of Decimal)
        Get
            OriginalCatalog_Margin_Cost_NR = m_OrgCatalog_Margin_Cost_NR
        End Get
    End Property

    ReadOnly Property OriginalInventory_Qty_NR() As System.Nullable(Of Decimal)
        Get
            OriginalInventory_Qty_NR = m_OrgInventory_Qty_NR
        End Get
    End Property

    ReadOnly Property OriginalCost_Discount_NR() As System.Nullable(Of Decimal)
        Get
            OriginalCost_Discount_NR = m_OrgCost_Discount_NR
        End Get
    End Property

    ReadOnly Property OriginalSugg_Price_NR() As System.Nullable(Of Decimal)
        Get
            OriginalSugg_Price_NR = m_OrgSugg_Price_NR
        End Get
    End Property

    ReadOnly Property OriginalSugg_Margin_NR() As System.Nullable(Of Decimal)
        Get
            OriginalSugg_Margin_NR = m_OrgSugg_Margin_NR
        End Get
    End Property

    ReadOnly Property OriginalUpdate_Base_Case_Costs_YN() As String
        Get
            OriginalUpdate_Base_Case_Costs_YN = m_OrgUpdate_Base_Case_Costs_YN
        End Get
    End Property

    ReadOnly Property OriginalAuto_Update_Cost_YN() As String
        Get
            OriginalAuto_Update_Cost_YN = m_OrgAuto_Update_Cost_YN
        End Get
    End Property

    ReadOnly Property OriginalBase_Item_ID() As System.Nullable(Of Decimal)
        Get
            OriginalBase_Item_ID = m_OrgBase_Item_ID
        End Get
    End Property

    ReadOnly Property OriginalBase_Item_Name_TX() As String
        Get
            OriginalBase_Item_Name_TX = m_OrgBase_Item_Name_TX
        End Get
    End Property

    ReadOnly Property OriginalCase_Qty_NR() As System.Nullable(Of Decimal)
        Get
            OriginalCase_Qty_NR = m_OrgCase_Qty_NR
        End Get
    End Property

    ''' <summary>
    ''' The key is Part_ID, not Item_ID. A Part_ID of Nothing boxes to Nothing, so a row without a
    ''' Part_ID has no key.
    ''' </summary>
    Overrides ReadOnly Property PkId() As Object
        Get
            ' Returned as Object. A present Part_ID comes back as a boxed Decimal.
            Return Part_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts: after this call the Original* values equal the loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoCaseCostTool)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the property setters, so their rules apply. A "" from the dto over a
    ''' Nothing field leaves Nothing, and an equal decimal keeps its old scale. dto must not be
    ''' Nothing: the first member read fails otherwise. With Accept False the Org snapshot is kept,
    ''' so the loaded values show up as differences from Original*.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoCaseCostTool, ByVal Accept As Boolean)
        ' The bracket opened here is closed by EndDataLoad before AcceptChanges and before the
        ' detail rows are merged, so those two steps run outside it.
        MyBase.StartDataLoad()

        ' Stored first because LoadDataInChildDtos reads the child array from m_Dto at the end of
        ' this method.
        m_Dto = dto
        ' DtoGUID has no change check, so it is always taken from the dto.
        DtoGUID = dto.DtoGUID
        ' The delete mark also comes from the dto, and GetDto writes it back out unchanged.
        IsDeleted = dto.IsDeleted
        ' Each setter below compares against the current field. Reloading the same dto a second
        ' time stores nothing and makes no NotifyPropertyChanged calls.
        Item_ID = dto.Item_ID
        Name_TX = dto.Name_TX
        Desc_TX = dto.Desc_TX
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Color_ID = dto.Color_ID
        Mfg_ID = dto.Mfg_ID
        Ref_Item_CD = dto.Ref_Item_CD
        Image_Url_TX = dto.Image_Url_TX
        Tax_YN = dto.Tax_YN
        Fract_YN = dto.Fract_YN
        Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        POS_Discountable_YN = dto.POS_Discountable_YN
        Variable_Weight_YN = dto.Variable_Weight_YN
        Food_Stamps_YN = dto.Food_Stamps_YN
        Rain_Check_YN = dto.Rain_Check_YN
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Activ_YN = dto.Activ_YN
        UPC_TX = dto.UPC_TX
        Me.Color = dto.Color
        ItemType = dto.ItemType
        Start_Time_DT = dto.Start_Time_DT
        NewPrice = dto.NewPrice
        PriceStore = dto.PriceStore
        Custom = dto.Custom
        Ref_Custom_ID = dto.Ref_Custom_ID
        Ref_Unit_CD = dto.Ref_Unit_CD
        Unit_Name_TX = dto.Unit_Name_TX
        Deposit_Item_ID = dto.Deposit_Item_ID
        Tax1_ID = dto.Tax1_ID
        Tax2_ID = dto.Tax2_ID
        Tax3_ID = dto.Tax3_ID
        Me.VendorPartNo = dto.VendorPartNo
        Vendor_ID = dto.Vendor_ID
        Min_Qty_NR = dto.Min_Qty_NR
        Order_Qty_NR = dto.Order_Qty_NR
        Cost_Start_Time_DT = dto.Cost_Start_Time_DT
        ' Cost and NewCost load independently. A dto that carries a NewCost loads as a row that
        ' already has a proposal.
        Cost = dto.Cost
        NewCost = dto.NewCost
        ' The dto's Part_ID becomes this row's PkId.
        Part_ID = dto.Part_ID
        Order_YN = dto.Order_YN
        Order_Item_ID = dto.Order_Item_ID
        Category_ID = dto.Category_ID
        Sub_Category_ID = dto.Sub_Category_ID
        Dept_ID = dto.Dept_ID
        Mfg_Type_CD = dto.Mfg_Type_CD
        Discontinued_YN = dto.Discontinued_YN
        TransmitToScale_YN = dto.TransmitToScale_YN
        CalculateQtyFromPrice_YN = dto.CalculateQtyFromPrice_YN
        SendSpecialPrices_YN = dto.SendSpecialPrices_YN
        PLU_TX = dto.PLU_TX
        Override_Desc_YN = dto.Override_Desc_YN
        Scale_Desc_TX = dto.Scale_Desc_TX
        Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
        Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
        Ingredients_TX = dto.Ingredients_TX
        Ingredients_ID = dto.Ingredients_ID
        Shelf_Life_TX = dto.Shelf_Life_TX
        Dept_Num_ID = dto.Dept_Num_ID
        Product_Life_TX = dto.Product_Life_TX
        Target_Margin_NR = dto.Target_Margin_NR
        Extra_Cost_NR = dto.Extra_Cost_NR
        Freight_Cost_NR = dto.Freight_Cost_NR
        Reg_Price_NR = dto.Reg_Price_NR
        Amnt_NR = dto.Amnt_NR
        Average_Margin_Cost_NR = dto.Average_Margin_Cost_NR
        Catalog_Margin_Cost_NR = dto.Catalog_Margin_Cost_NR
        Inventory_Qty_NR = dto.Inventory_Qty_NR
        Cost_Discount_NR = dto.Cost_Discount_NR
        Sugg_Price_NR = dto.Sugg_Price_NR
        Sugg_Margin_NR = dto.Sugg_Margin_NR
        ' A dto holding "" for this flag leaves a Nothing field as Nothing, which
        ' Update_Base_Case_Costs then reads as "N".
        Update_Base_Case_Costs_YN = dto.Update_Base_Case_Costs_YN
        Auto_Update_Cost_YN = dto.Auto_Update_Cost_YN
        Base_Item_ID = dto.Base_Item_ID
        Base_Item_Name_TX = dto.Base_Item_Name_TX
        Case_Qty_NR = dto.Case_Qty_NR
        MyBase.EndDataLoad()
        ' With Accept True, the loaded values become the Org snapshot. This includes NewCost and
        ' NewPrice, so proposals that arrive in the dto are accepted too.
        If Accept Then AcceptChanges()
        ' Detail rows are merged after the parent's AcceptChanges, so that call does not cover
        ' them.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a fresh transfer object on every call and keeps it in m_Dto. A dto returned earlier
    ''' is not updated by later edits.
    ''' </summary>
    Public Function GetDto() As dtoCaseCostTool
        ' The previous m_Dto is dropped here, including one stored by LoadDataFromDto.
        m_Dto = New dtoCaseCostTool
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted is sent whatever the other flags say. A row that is both deleted and inserted
        ' goes out with IsDeleted and IsInserted both set.
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges: an inserted row is sent with HasChanges
        ' left at its default. An unchanged row gets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then m_Dto.HasChanges = True
        End If
        ' Only stored fields are copied. TotalCost, NewTotalCost, the margins and the per-unit
        ' costs are not in the dto, so whatever receives it has to work them out again from these
        ' values.
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Desc_TX = Desc_TX
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Color_ID = Color_ID
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.Image_Url_TX = Image_Url_TX
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Fract_YN = Fract_YN
        m_Dto.Prompt_For_Price_YN = Prompt_For_Price_YN
        m_Dto.POS_Discountable_YN = POS_Discountable_YN
        m_Dto.Variable_Weight_YN = Variable_Weight_YN
        m_Dto.Food_Stamps_YN = Food_Stamps_YN
        m_Dto.Rain_Check_YN = Rain_Check_YN
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Color = Color
        m_Dto.ItemType = ItemType
        m_Dto.Start_Time_DT = Start_Time_DT
        m_Dto.NewPrice = NewPrice
        m_Dto.PriceStore = PriceStore
        m_Dto.Custom = Custom
        m_Dto.Ref_Custom_ID = Ref_Custom_ID
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Deposit_Item_ID = Deposit_Item_ID
        m_Dto.Tax1_ID = Tax1_ID
        m_Dto.Tax2_ID = Tax2_ID
        m_Dto.Tax3_ID = Tax3_ID
        m_Dto.VendorPartNo = VendorPartNo
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Min_Qty_NR = Min_Qty_NR
        m_Dto.Order_Qty_NR = Order_Qty_NR
        m_Dto.Cost_Start_Time_DT = Cost_Start_Time_DT
        ' Both costs go out as they stand; nothing here folds NewCost into Cost before sending.
        m_Dto.Cost = Cost
        m_Dto.NewCost = NewCost
        m_Dto.Part_ID = Part_ID
        m_Dto.Order_YN = Order_YN
        m_Dto.Order_Item_ID = Order_Item_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Mfg_Type_CD = Mfg_Type_CD
        m_Dto.Discontinued_YN = Discontinued_YN
        m_Dto.TransmitToScale_YN = TransmitToScale_YN
        m_Dto.CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN
        m_Dto.SendSpecialPrices_YN = SendSpecialPrices_YN
        m_Dto.PLU_TX = PLU_TX
        m_Dto.Override_Desc_YN = Override_Desc_YN
        m_Dto.Scale_Desc_TX = Scale_Desc_TX
        m_Dto.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
        m_Dto.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
        m_Dto.Ingredients_TX = Ingredients_TX
        m_Dto.Ingredients_ID = Ingredients_ID
        m_Dto.Shelf_Life_TX = Shelf_Life_TX
        m_Dto.Dept_Num_ID = Dept_Num_ID
        m_Dto.Product_Life_TX = Product_Life_TX
        m_Dto.Target_Margin_NR = Target_Margin_NR
        m_Dto.Extra_Cost_NR = Extra_Cost_NR
        m_Dto.Freight_Cost_NR = Freight_Cost_NR
        m_Dto.Reg_Price_NR = Reg_Price_NR
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Average_Margin_Cost_NR = Average_Margin_Cost_NR
        m_Dto.Catalog_Margin_Cost_NR = Catalog_Margin_Cost_NR
        m_Dto.Inventory_Qty_NR = Inventory_Qty_NR
        m_Dto.Cost_Discount_NR = Cost_Discount_NR
        m_Dto.Sugg_Price_NR = Sugg_Price_NR
        m_Dto.Sugg_Margin_NR = Sugg_Margin_NR
        m_Dto.Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN
        m_Dto.Auto_Update_Cost_YN = Auto_Update_Cost_YN
        m_Dto.Base_Item_ID = Base_Item_ID
        m_Dto.Base_Item_Name_TX = Base_Item_Name_TX
        m_Dto.Case_Qty_NR = Case_Qty_NR
        ' Must run last because it writes the child array into the m_Dto created at the top. Only
        ' changed, inserted and deleted detail rows are included.
        GetChildDtos()
        ' The caller receives the same instance this object keeps in m_Dto.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the field values into a new object built with New(), so the copy gets its own empty
    ''' detail collection. The copy is filled through the setters and raises change notifications on
    ''' the new object. Because those setters ignore "" over Nothing, empty strings here become
    ''' Nothing on the copy. DtoGUID, IsDeleted, Selected, ParentList, the detail rows and both
    ''' snapshots are not copied. Original* on the copy stay Nothing until AcceptChanges is called
    ''' on it.
    ''' </summary>
    Function GetClone() As CaseCostTool
        ' newDto is a CaseCostTool, not a transfer object. New() gives it an empty detail
        ' collection of its own and runs its LoadNew.
        Dim newDto As New CaseCostTool
        ' These setters run on the new object, whose fields all start as Nothing, so each value
        ' present here raises one NotifyPropertyChanged on the copy.
        newDto.Item_ID = Item_ID
        newDto.Name_TX = Name_TX
        newDto.Desc_TX = Desc_TX
        newDto.Style_TX = Style_TX
        newDto.Size_TX = Size_TX
        newDto.Color_ID = Color_ID
        newDto.Mfg_ID = Mfg_ID
        newDto.Ref_Item_CD = Ref_Item_CD
        newDto.Image_Url_TX = Image_Url_TX
        newDto.Tax_YN = Tax_YN
        newDto.Fract_YN = Fract_YN
        newDto.Prompt_For_Price_YN = Prompt_For_Price_YN
        newDto.POS_Discountable_YN = POS_Discountable_YN
        newDto.Variable_Weight_YN = Variable_Weight_YN
        newDto.Food_Stamps_YN = Food_Stamps_YN
        newDto.Rain_Check_YN = Rain_Check_YN
        newDto.Creat_BY = Creat_BY
        newDto.Creat_DT = Creat_DT
        newDto.Mod_BY = Mod_BY
        newDto.Mod_DT = Mod_DT
        newDto.Activ_YN = Activ_YN
        newDto.UPC_TX = UPC_TX
        newDto.Color = Color
        newDto.ItemType = ItemType
        newDto.Start_Time_DT = Start_Time_DT
        newDto.NewPrice = NewPrice
        newDto.PriceStore = PriceStore
        newDto.Custom = Custom
        newDto.Ref_Custom_ID = Ref_Custom_ID
        newDto.Ref_Unit_CD = Ref_Unit_CD
        newDto.Unit_Name_TX = Unit_Name_TX
        newDto.Deposit_Item_ID = Deposit_Item_ID
        newDto.Tax1_ID = Tax1_ID
        newDto.Tax2_ID = Tax2_ID
        newDto.Tax3_ID = Tax3_ID
        newDto.VendorPartNo = VendorPartNo
        newDto.Vendor_ID = Vendor_ID
        newDto.Min_Qty_NR = Min_Qty_NR
        newDto.Order_Qty_NR = Order_Qty_NR
        newDto.Cost_Start_Time_DT = Cost_Start_Time_DT
        newDto.Cost = Cost
        ' NewCost and NewPrice are copied, so the clone carries the same proposals and computes
        ' the same costs and margins.
        newDto.NewCost = NewCost
        ' Part_ID is copied, so the clone reports the same PkId as the original.
        newDto.Part_ID = Part_ID
        newDto.Order_YN = Order_YN
        newDto.Order_Item_ID = Order_Item_ID
        newDto.Category_ID = Category_ID
        newDto.Sub_Category_ID = Sub_Category_ID
        newDto.Dept_ID = Dept_ID
        newDto.Mfg_Type_CD = Mfg_Type_CD
        newDto.Discontinued_YN = Discontinued_YN
        newDto.TransmitToScale_YN = TransmitToScale_YN
        newDto.CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN
        newDto.SendSpecialPrices_YN = SendSpecialPrices_YN
        newDto.PLU_TX = PLU_TX
        newDto.Override_Desc_YN = Override_Desc_YN
        newDto.Scale_Desc_TX = Scale_Desc_TX
        newDto.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
        newDto.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
        newDto.Ingredients_TX = Ingredients_TX
        newDto.Ingredients_ID = Ingredients_ID
        newDto.Shelf_Life_TX = Shelf_Life_TX
        newDto.Dept_Num_ID = Dept_Num_ID
        newDto.Product_Life_TX = Product_Life_TX
        newDto.Target_Margin_NR = Target_Margin_NR
        newDto.Extra_Cost_NR = Extra_Cost_NR
        newDto.Freight_Cost_NR = Freight_Cost_NR
        newDto.Reg_Price_NR = Reg_Price_NR
        newDto.Amnt_NR = Amnt_NR
        newDto.Average_Margin_Cost_NR = Average_Margin_Cost_NR
        newDto.Catalog_Margin_Cost_NR = Catalog_Margin_Cost_NR
        newDto.Inventory_Qty_NR = Inventory_Qty_NR
        newDto.Cost_Discount_NR = Cost_Discount_NR
        newDto.Sugg_Price_NR = Sugg_Price_NR
        newDto.Sugg_Margin_NR = Sugg_Margin_NR
        newDto.Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN
        newDto.Auto_Update_Cost_YN = Auto_Update_Cost_YN
        newDto.Base_Item_ID = Base_Item_ID
        newDto.Base_Item_Name_TX = Base_Item_Name_TX
        newDto.Case_Qty_NR = Case_Qty_NR
        Return newDto
    End Function


End Class
