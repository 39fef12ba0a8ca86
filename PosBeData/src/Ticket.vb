Imports StoreLiveXChange

''' <summary>
''' One label's data: item, price, location, nutrition and customer fields. The only logic is the
''' dollar and cent split of AMOUNT and the copy made by GetClone.
''' </summary>
Public Class Ticket
    ''' <summary>
    ''' An Integer, so a new Ticket and any clone hold 0 here, not Nothing.
    ''' </summary>
    Private _Item_Id As Integer
    ''' <summary>
    ''' The only field the computed properties test: when it is empty or Nothing, DollarsOnly and
    ''' CentsOnly return empty text and IsNameStringEmpty returns "False", whatever AMOUNT holds.
    ''' </summary>
    Private _NAME As String
    Private _DESCRIPTION As String
    Private _PRIMARY As String
    Private _UPC As String
    Private _AUTOSKU As String
    Private _PLU As String
    Private _DEPTNAME As String
    Private _SIZE As String
    Private _UNIT As String
    ''' <summary>
    ''' Nullable, so a label can have no price; the dollar and cent properties then print blank
    ''' dollars and "00" cents.
    ''' </summary>
    Private _AMOUNT As Decimal?
    ''' <summary>
    ''' Nullable like AMOUNT, but DollarsOnly and CentsOnly read only AMOUNT, so setting this
    ''' changes neither printed price part.
    ''' </summary>
    Private _RegPrice As Decimal?
    ''' <summary>
    ''' A plain Decimal, unlike SaleQty, so it cannot be left unset: a new Ticket reads 0 here.
    ''' </summary>
    Private _QTY As Decimal
    Private _OVERRIDEFORMAT As String
    Private _STYLE As String
    Private _VendorNo As String
    Private _VendorName As String
    Private _PrimaryLoc As String
    Private _SecondaryLoc As String
    Private _Ingredients As String
    Private _Color As String
    Private _Category As String
    ''' <summary>
    ''' Both date fields hold text exactly as assigned; nothing in the class parses or formats them.
    ''' </summary>
    Private _CurDate As String
    Private _CurJulDate As String
    Private _CustomerName As String
    Private _Address As String
    Private _City As String
    Private _State As String
    Private _Zip As String
    Private _Country As String
    Private _Phone As String
    Private _PrimaryCustomerCard As String
    Private _MobilePhone As String
    ''' <summary>
    ''' No constructor or initializer creates this list, so it is Nothing until a caller assigns
    ''' one, and code that enumerates it must allow for that.
    ''' </summary>
    Private _Nutrients As List(Of NutrifactItem)
    Private _ServingSize As String
    Private _ServingsPerContainer As String
    ''' <summary>
    ''' Day counts kept as text; the class does no arithmetic on them.
    ''' </summary>
    Private _SellByDays As String
    Private _UseByDays As String
    Private _StoreMessage As String
    ''' <summary>
    ''' Nullable, so an unset sale quantity reads as Nothing rather than 0; GetClone carries it over
    ''' unchanged.
    ''' </summary>
    Private _SaleQty As Decimal?
    Private _ItemOptions As String
    Private _BillAddress As String
    Private _ShipAddress As String
    Private _UserNum As String

    ''' <summary>
    ''' This and each property below store and return their field with no checks, so Nothing, empty
    ''' strings and any numeric value pass through as given.
    ''' </summary>
    Public Property Item_Id As Integer
        Get
            Return _Item_Id
        End Get
        Set(value As Integer)
            _Item_Id = value
        End Set
    End Property
    Public Property NAME As String
        Get
            Return _NAME
        End Get
        Set(value As String)
            _NAME = value
        End Set
    End Property

    Public Property DESCRIPTION As String
        Get
            Return _DESCRIPTION
        End Get
        Set(value As String)
            _DESCRIPTION = value
        End Set
    End Property

    Public Property PRIMARY As String
        Get
            Return _PRIMARY
        End Get
        Set(value As String)
            _PRIMARY = value
        End Set
    End Property

    Public Property UPC As String
        Get
            Return _UPC
        End Get
        Set(value As String)
            _UPC = value
        End Set
    End Property

    Public Property AUTOSKU As String
        Get
            Return _AUTOSKU
        End Get
        Set(value As String)
            _AUTOSKU = value
        End Set
    End Property
    Public Property PLU As String
        Get
            Return _PLU
        End Get
        Set(value As String)
            _PLU = value
        End Set
    End Property
    Public Property DEPTNAME As String
        Get
            Return _DEPTNAME
        End Get
        Set(value As String)
            _DEPTNAME = value
        End Set
    End Property

    Public Property SIZE As String
        Get
            Return _SIZE
        End Get
        Set(value As String)
            _SIZE = value
        End Set
    End Property
    Public Property UNIT As String
        Get
            Return _UNIT
        End Get
        Set(value As String)
            _UNIT = value
        End Set
    End Property
    ''' <summary>
    ''' DollarsOnly and CentsOnly recompute from this on every read and cache nothing, so a new
    ''' value shows up in both at once.
    ''' </summary>
    Public Property AMOUNT As Decimal?
        Get
            Return _AMOUNT
        End Get
        Set(value As Decimal?)
            _AMOUNT = value
        End Set
    End Property

    Public Property RegPrice As Decimal?
        Get
            Return _RegPrice
        End Get
        Set(value As Decimal?)
            _RegPrice = value
        End Set
    End Property

    Public Property QTY As Decimal
        Get
            Return _QTY
        End Get
        Set(value As Decimal)
            _QTY = value
        End Set
    End Property

    Public Property OVERRIDEFORMAT As String
        Get
            Return _OVERRIDEFORMAT
        End Get
        Set(value As String)
            _OVERRIDEFORMAT = value
        End Set
    End Property
    Public Property STYLE As String
        Get
            Return _STYLE
        End Get
        Set(value As String)
            _STYLE = value
        End Set
    End Property
    Public Property VendorNo As String
        Get
            Return _VendorNo
        End Get
        Set(value As String)
            _VendorNo = value
        End Set
    End Property
    Public Property VendorName As String
        Get
            Return _VendorName
        End Get
        Set(value As String)
            _VendorName = value
        End Set
    End Property
    Public Property PrimaryLoc As String
        Get
            Return _PrimaryLoc
        End Get
        Set(value As String)
            _PrimaryLoc = value
        End Set
    End Property
    Public Property SecondaryLoc As String
        Get
            Return _SecondaryLoc
        End Get
        Set(value As String)
            _SecondaryLoc = value
        End Set
    End Property

    Public Property Ingredients As String
        Get
            Return _Ingredients
        End Get
        Set(value As String)
            _Ingredients = value
        End Set
    End Property
    Public Property Color As String
        Get
            Return _Color
        End Get
        Set(value As String)
            _Color = value
        End Set
    End Property
    Public Property Category As String
        Get
            Return _Category
        End Get
        Set(value As String)
            _Category = value
        End Set
    End Property
    Public Property CurDate As String
        Get
            Return _CurDate
        End Get
        Set(value As String)
            _CurDate = value
        End Set
    End Property
    Public Property CurJulDate As String
        Get
            Return _CurJulDate
        End Get
        Set(value As String)
            _CurJulDate = value
        End Set
    End Property
    Public Property CustomerName As String
        Get
            Return _CustomerName
        End Get
        Set(value As String)
            _CustomerName = value
        End Set
    End Property
    Public Property Address As String
        Get
            Return _Address
        End Get
        Set(value As String)
            _Address = value
        End Set
    End Property
    Public Property City As String
        Get
            Return _City
        End Get
        Set(value As String)
            _City = value
        End Set
    End Property
    Public Property State As String
        Get
            Return _State
        End Get
        Set(value As String)
            _State = value
        End Set
    End Property
    Public Property Zip As String
        Get
            Return _Zip
        End Get
        Set(value As String)
            _Zip = value
        End Set
    End Property
    Public Property Country As String
        Get
            Return _Country
        End Get
        Set(value As String)
            _Country = value
        End Set
    End Property
    Public Property Phone As String
        Get
            Return _Phone
        End Get
        Set(value As String)
            _Phone = value
        End Set
    End Property
    Public Property PrimaryCustomerCard As String
        Get
            Return _PrimaryCustomerCard
        End Get
        Set(value As String)
            _PrimaryCustomerCard = value
        End Set
    End Property
    Public Property MobilePhone As String
        Get
            Return _MobilePhone
        End Get
        Set(value As String)
            _MobilePhone = value
        End Set
    End Property
    ''' <summary>
    ''' The setter keeps the caller's List reference without copying it, so later changes the caller
    ''' makes to that list show in this ticket.
    ''' </summary>
    Public Property Nutrients As List(Of NutrifactItem)
        Get
            Return _Nutrients
        End Get
        Set(value As List(Of NutrifactItem))
            _Nutrients = value
        End Set
    End Property
    Public Property ServingSize As String
        Get
            Return _ServingSize
        End Get
        Set(value As String)
            _ServingSize = value
        End Set
    End Property
    Public Property ServingsPerContainer As String
        Get
            Return _ServingsPerContainer
        End Get
        Set(value As String)
            _ServingsPerContainer = value
        End Set
    End Property
    Public Property SellByDays As String
        Get
            Return _SellByDays
        End Get
        Set(value As String)
            _SellByDays = value
        End Set
    End Property
    Public Property UseByDays As String
        Get
            Return _UseByDays
        End Get
        Set(value As String)
            _UseByDays = value
        End Set
    End Property
    Public Property StoreMessage As String
        Get
            Return _StoreMessage
        End Get
        Set(value As String)
            _StoreMessage = value
        End Set
    End Property

    Public Property SaleQty As Decimal?
        Get
            Return _SaleQty
        End Get
        Set(value As Decimal?)
            _SaleQty = value
        End Set
    End Property

    Public Property ItemOptions As String
        Get
            Return _ItemOptions
        End Get
        Set(value As String)
            _ItemOptions = value
        End Set
    End Property

    Public Property BillAddress As String
        Get
            Return _BillAddress
        End Get
        Set(value As String)
            _BillAddress = value
        End Set
    End Property


    Public Property ShipAddress As String
        Get
            Return _ShipAddress
        End Get
        Set(value As String)
            _ShipAddress = value
        End Set
    End Property


    Public Property UserNum As String
        Get
            Return _UserNum
        End Get
        Set(value As String)
            _UserNum = value
        End Set
    End Property

    ''' <summary>
    ''' Cents part of AMOUNT as text for the label. Empty when NAME is empty or Nothing, because VB
    ''' compares Nothing as equal to String.Empty.
    ''' </summary>
    Public ReadOnly Property CentsOnly As String
        Get
            ' With NAME set and AMOUNT 12.99, the fraction is 0.99, CStr gives "0.99" and the
            ' replaces leave "99", while DollarsOnly gives "12" for the same value. The string
            ' steps rely on CStr writing a dot as the decimal separator, and CStr follows the
            ' current culture.
            If Not Me.NAME = String.Empty Then
                Dim cents As String = String.Empty
                ' With no AMOUNT, cents stays empty and is padded to "00" below.
                If Me.AMOUNT.HasValue Then
                    ' Math.Floor rounds toward negative infinity, so for -1.25 the fraction is
                    ' 0.75 and this gives "75", while DollarsOnly gives "-2".
                    If Me.AMOUNT.HasValue AndAlso IsNumeric(Me.AMOUNT) Then
                        ' The fraction keeps the Decimal's scale, so 12.50 gives "0.50" and 12.5
                        ' gives "0.5".
                        cents = CStr(Me.AMOUNT.Value - Math.Floor(Me.AMOUNT.Value))
                    End If
                End If
                ' Removes the leading "0." and any other dot, leaving only the digits: "0.50"
                ' becomes "50" and "0.05" becomes "05".
                cents = cents.Replace("0.", "").Replace(".", "")
                ' Pads a single digit on the right, so 12.5 shows "50", not "5". A whole amount
                ' such as 3 gives "00". Longer fractions are not cut: 1.125 gives "125".
                cents = cents.PadRight(2, "0"c)

                ' Here the result is always at least two characters long, even when AMOUNT is
                ' Nothing.
                Return cents
            Else
                ' A blank NAME returns empty text, not "00", unlike a NAME with no AMOUNT, which
                ' pads to "00".
                Return String.Empty
            End If
        End Get
    End Property
    ''' <summary>
    ''' Whole-dollar part of AMOUNT as text, empty under the same NAME rule as CentsOnly.
    ''' </summary>
    Public ReadOnly Property DollarsOnly As String
        Get
            ' Same NAME test as CentsOnly, so a blank NAME blanks both price parts together.
            If Not Me.NAME = String.Empty Then
                ' Stays empty when AMOUNT is Nothing, and that empty text is returned as is,
                ' because it is not "0".
                Dim dollars As String = String.Empty
                If Me.AMOUNT.HasValue Then
                    ' Math.Floor returns a Decimal with no fraction, and CStr writes it as plain
                    ' digits, with a leading minus for a negative amount.
                    If Me.AMOUNT.HasValue AndAlso IsNumeric(Me.AMOUNT) Then
                        ' Math.Floor drops the fraction, so 12.99 gives "12".
                        dollars = CStr(Math.Floor(Me.AMOUNT.Value))
                    End If
                End If
                dollars = dollars.Replace("0.", "").Replace(".", "")
                ' A price under one dollar prints no dollar digits, so 0.99 shows as blank dollars
                ' and "99" cents.
                If dollars = "0" Then
                    ' For an AMOUNT of 0 this returns empty text while CentsOnly returns "00", so
                    ' a zero price prints only the cents.
                    Return String.Empty
                End If
                Return dollars
            Else
                ' A Nothing AMOUNT also yields empty dollars, but this path never reads AMOUNT at
                ' all.
                Return String.Empty
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns the text "True" when NAME has text and "False" when it is empty or Nothing.
    ''' </summary>
    Public ReadOnly Property IsNameStringEmpty As String
        Get
            ' Same NAME test as CentsOnly and DollarsOnly, so whenever this returns "False" both
            ' of those return empty text.
            If Not Me.NAME = String.Empty Then
                ' CStr of a Boolean gives exactly "True" or "False" whatever the current culture,
                ' so callers can compare against those words.
                Return CStr(True)
            Else
                Return CStr(False)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Copies the label fields onto a new Ticket. Item_Id, DESCRIPTION, RegPrice, ItemOptions,
    ''' BillAddress, ShipAddress and UserNum are not copied, so they keep their defaults in the
    ''' clone. Nutrients is the same List instance in both tickets, so adding or removing items in
    ''' one changes the other.
    ''' </summary>
    Public Function GetClone() As Ticket
        ' The initializer builds an empty Ticket and then runs each listed setter, which only
        ' stores the value, so the order of the list has no effect. Nullable decimals are copied
        ' as values and strings are immutable, so reassigning one of these on either ticket leaves
        ' the other unchanged. Because NAME and AMOUNT are both copied, the clone's DollarsOnly
        ' and CentsOnly match the source's.
        Dim tclone As New Ticket With {
            .NAME = Me.NAME,
            .PRIMARY = Me.PRIMARY,
            .UPC = Me.UPC,
            .AUTOSKU = Me.AUTOSKU,
            .PLU = Me.PLU,
            .DEPTNAME = Me.DEPTNAME,
            .SIZE = Me.SIZE,
            .UNIT = Me.UNIT,
            .AMOUNT = Me.AMOUNT,
            .QTY = Me.QTY,
            .STYLE = Me.STYLE,
            .OVERRIDEFORMAT = Me.OVERRIDEFORMAT,
            .VendorNo = Me.VendorNo,
            .VendorName = Me.VendorName,
            .PrimaryLoc = Me.PrimaryLoc,
            .SecondaryLoc = Me.SecondaryLoc,
            .Ingredients = Me.Ingredients,
            .Color = Me.Color,
            .Category = Me.Category,
            .CurDate = Me.CurDate,
            .CurJulDate = Me.CurJulDate,
            .CustomerName = Me.CustomerName,
            .Address = Me.Address,
            .City = Me.City,
            .State = Me.State,
            .Zip = Me.Zip,
            .Country = Me.Country,
            .Phone = Me.Phone,
            .PrimaryCustomerCard = Me.PrimaryCustomerCard,
            .MobilePhone = Me.MobilePhone,
            .Nutrients = Me.Nutrients,
            .ServingSize = Me.ServingSize,
            .ServingsPerContainer = Me.ServingsPerContainer,
            .SellByDays = Me.SellByDays,
            .UseByDays = Me.UseByDays,
            .StoreMessage = Me.StoreMessage,
            .SaleQty = Me.SaleQty
            }

        ' The result is always a new instance and never Me, so assigning a property on the clone
        ' does not touch the source ticket.
        Return tclone
    End Function
End Class
