''' <summary>
''' Simulates a rebalancing trade rule for one stock. Each setter recomputes private state from the
''' current price, share count, target value, cash cushions and minimum lot, rather than simply
''' storing its argument. A caller sets SPrice and StockQty first, then BuySafe and SellSafe, which
''' take a percentage of the current holding value. It then sets NextBuyQty or NextSellQty to work
''' out a pending quantity and a recommendation. Aimport, Portcash, StockQty and Tradeqty then apply
''' that pending trade, and because Tradeqty clears the pending counts it has to come after the
''' setters that read them.
''' </summary>
Public Class AIM
    Private _AIMPort As Double
    Private _StockQty As Integer
    Private _Nextbuyprice As Single
    Private _Nextsellprice As Single
    Private _NextQtyBuy As Integer
    Private _NextQtySell As Integer
    Private _Portcash As Single
    Private _AimDate As Date
    Private _MinTradeQty As Integer
    Private _Buysafe As Single
    Private _SellSafe As Single
    Private _price As Single
    ''' <summary>
    ''' Holds the last applied trade as text: a positive count for a buy, a negative count for a
    ''' sell, or zero when none was pending.
    ''' </summary>
    Private _tradeQty As String
    Private _recommendation As String

    Public Property Sdate() As Date
        Get
            Return _AimDate
        End Get
        Set(ByVal value As Date)
            _AimDate = value
        End Set
    End Property

    Public Property SPrice() As Single
        Get
            Return _price
        End Get
        Set(ByVal value As Single)
            _price = value
        End Set
    End Property

    Public Property Tradeqty() As String
        Get
            Return _tradeQty
        End Get
        Set(ByVal value As String)
            ' The passed value is ignored. A pending buy takes precedence over a pending sell, and
            ' both pending counts are reset so that the next cycle starts with nothing queued.
            If _NextQtyBuy > 0 Then
                _tradeQty = _NextQtyBuy
                _NextQtyBuy = 0
                _NextQtySell = 0
            ElseIf _NextQtySell > 0 Then
                _tradeQty = _NextQtySell * (-1)
                _NextQtyBuy = 0
                _NextQtySell = 0
            Else
                _tradeQty = 0
            End If
        End Set
    End Property

    Public Property Recomendation() As String
        Get
            Return _recommendation
        End Get
        Set(ByVal value As String)
            ' Any assignment resets the advice to Hold, whatever value is passed; only NextBuyQty
            ' and NextSellQty write Buy or Sell, so setting this after them discards their advice.
            _recommendation = "Hold"
        End Set
    End Property

    Public Property Aimport() As Double
        Get
            Return _AIMPort
        End Get
        Set(ByVal value As Double)
            ' The first value set on a zero target seeds it. After that the argument is ignored,
            ' and the target grows by half the cost of a pending buy larger than the minimum lot;
            ' for example, 450 shares at 10 add 2250, taking 10000 to 12250.
            If _NextQtyBuy > _MinTradeQty Then
                _AIMPort = _AIMPort + (_NextQtyBuy * _price) / 2
            ElseIf _AIMPort = 0 Then
                _AIMPort = value
            Else
                _AIMPort = _AIMPort
            End If
        End Set
    End Property

    Public Property NextbuyPrice() As Double
        Get
            Return _Nextbuyprice
        End Get
        Set(ByVal value As Double)
            _Nextbuyprice = value
        End Set
    End Property

    Public Property NextSellPrice() As Double
        Get
            Return _Nextsellprice
        End Get
        Set(ByVal value As Double)
            _Nextsellprice = value
        End Set
    End Property

#Region "Trade"
    Public Property NextSellQty() As Integer
        Get
            Return _NextQtySell
        End Get
        Set(ByVal value As Integer)
            Dim stockholding As Single = _price * _StockQty
            ' A sell is due when the holding's value exceeds the target plus the sell cushion by
            ' more than the minimum lot's value. With price 30, 500 shares, target 10000 and
            ' cushion 1500, the excess is 3500, which is above 300 for a 10-share minimum, so 350
            ' shares are queued at the current price; the quotient is rounded to a whole count on
            ' assignment.
            If stockholding - _AIMPort - _SellSafe > (_MinTradeQty * _price) Then
                _NextQtySell = (stockholding - _AIMPort - _SellSafe) / _price
                _Nextsellprice = _price
                If _NextQtySell < _MinTradeQty Then
                    _NextQtySell = 0
                End If
                _recommendation = "Sell"
            Else
                ' When no sale is due, the trigger is the per-share level raised to 100/90 of it
                ' and rounded by Format to two decimals. The quantity is what 1000 buys at that
                ' price. A holding with no shares has no level and leaves no sell pending.
                Dim targetsellprice As Single = (_AIMPort + _SellSafe) / _StockQty
                ' The level was divided before this check. With no shares the floating-point
                ' division yields an infinite or undefined value rather than raising an exception,
                ' and this branch discards it.
                If _StockQty > 0 Then
                    targetsellprice = Format(targetsellprice * 100 / 90, "###.##")
                    _Nextsellprice = Format(targetsellprice, "###.##")
                    _NextQtySell = Format(1000 / targetsellprice, "####.##")
                Else
                    _Nextsellprice = 0
                    _NextQtySell = 0
                End If
            End If
        End Set
    End Property

    Public Property NextBuyQty() As Integer
        Get
            Return _NextQtyBuy
        End Get
        Set(ByVal value As Integer)
            Dim stockholding As Single = _price * _StockQty
            Dim tradeamt As Single = _AIMPort - _Buysafe

            ' A buy is due when the target less the buy cushion exceeds the holding's value by
            ' more than the minimum lot's value. With target 10000, price 10, 500 shares and
            ' cushion 500, the gap is 4500, so (9500 - 5000) / 10 = 450 shares are queued at the
            ' current price.
            If _AIMPort - stockholding - _Buysafe > (_MinTradeQty * _price) Then
                _NextQtyBuy = (tradeamt - stockholding) / _price
                If _NextQtyBuy < _MinTradeQty Then
                    _NextQtyBuy = 0
                End If
                _Nextbuyprice = _price
                _recommendation = "Buy"

            Else
                ' When no buy is due, the trigger is the per-share level cut to 100/110 of it. A
                ' non-positive level, or a holding with no shares, leaves no buy pending.
                Dim targetbuyprice As Single = (_AIMPort - _Buysafe) / _StockQty
                If targetbuyprice > 0 AndAlso _StockQty > 0 Then
                    targetbuyprice = Format(targetbuyprice * 100 / 110, "###.##")
                    _Nextbuyprice = Format(targetbuyprice, "###.##")
                    _NextQtyBuy = Format(1000 / targetbuyprice, "####.##")
                Else
                    _Nextbuyprice = 0
                    _NextQtyBuy = 0
                End If
            End If
        End Set
    End Property

    Public Property Portcash() As Double
        Get
            Return _Portcash
        End Get
        Set(ByVal value As Double)
            ' Applies the pending trade at the current price: a buy spends cash and a sell adds
            ' the proceeds. The argument is used only when nothing is pending and cash is zero or
            ' less, which is how the starting balance gets seeded.
            If _NextQtyBuy > 0 Then
                _Portcash = _Portcash - (_NextQtyBuy * _price)
            ElseIf _NextQtySell > 0 Then
                _Portcash = _Portcash + (_NextQtySell * _price)
            Else
                If _Portcash <= 0 Then
                    _Portcash = value
                Else
                    _Portcash = _Portcash
                End If
            End If

        End Set
    End Property
#End Region

    Public Property BuySafe() As Double
        Get
            Return _Buysafe
        End Get
        Set(ByVal value As Double)
            ' The argument is a percentage of the current holding value, so SPrice and StockQty
            ' must already be set; for example, 10 with price 10 and 500 shares gives a cushion of
            ' 500.
            _Buysafe = _price * _StockQty * value / 100
        End Set
    End Property

    Public Property SellSafe() As Double
        Get
            Return _SellSafe
        End Get
        Set(ByVal value As Double)
            ' Worked out the same way as BuySafe, from the holding as it stands at the moment of
            ' the call.
            _SellSafe = _price * _StockQty * value / 100
        End Set
    End Property

    Public Property MinTradeQty() As Double
        Get
            Return _MinTradeQty
        End Get
        Set(ByVal value As Double)
            ' The Double argument is stored in a whole-number field and is rounded on conversion.
            _MinTradeQty = value
        End Set
    End Property

    Public Property StockQty() As Integer
        Get
            Return _StockQty
        End Get
        Set(ByVal value As Integer)
            ' Adds a pending buy or subtracts a pending sell. The argument replaces the count only
            ' when nothing is pending, so it has to run before Tradeqty clears the pending counts.
            If _NextQtyBuy > 0 Then
                _StockQty = _StockQty + _NextQtyBuy
            ElseIf _NextQtySell > 0 Then
                _StockQty = _StockQty - _NextQtySell
            Else
                _StockQty = value
            End If
        End Set
    End Property

#Region "Testing"
    Public Property SNextSellTrade() As Integer
        Get
            Return _NextQtySell
        End Get
        Set(ByVal value As Integer)
            ' Uses the same sell test as NextSellQty but leaves the recommendation untouched, and
            ' when no sale is due it clears the pending sell instead of computing a trigger price.
            Dim stockholding As Single = _price * _StockQty
            If stockholding - _AIMPort - _SellSafe > (_MinTradeQty * _price) Then
                _NextQtySell = (stockholding - _AIMPort - _SellSafe) / _price
                _Nextsellprice = _price
                If _NextQtySell < _MinTradeQty Then
                    _NextQtySell = 0
                End If
            Else
                _NextQtySell = 0
                _Nextsellprice = 0
            End If
        End Set
    End Property
    Public Property SNextBuyTrade() As Integer
        Get
            Return _NextQtyBuy
        End Get
        Set(ByVal value As Integer)
            Dim stockholding As Single = _price * _StockQty
            Dim tradeamt As Single = _AIMPort - _Buysafe
            If _AIMPort - stockholding - _Buysafe > _MinTradeQty * _price Then
                _NextQtyBuy = (tradeamt - stockholding) / _price
                ' Unlike NextBuyQty, a negative cash balance also cancels the buy.
                If _NextQtyBuy < _MinTradeQty Or _Portcash < 0 Then
                    _NextQtyBuy = 0
                End If
                _Nextbuyprice = _price
            Else
                _Nextbuyprice = 0
                _NextQtyBuy = 0
            End If
        End Set
    End Property
#End Region
End Class
