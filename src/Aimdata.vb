''' <summary>
''' Holds one row of simulation output: a date, cash, share price, shares held, the trade as text,
''' and the portfolio, smartstock, buyandhold and difference figures. The constructor fills every
''' field from its arguments, and each property reads and writes its field directly. None of the
''' figures is derived from another, so callers must work out the totals and difference themselves
''' before storing them.
''' </summary>
Public Class Aimdata

    Private _StockQty As Integer
    Private _Portcash As Single
    Private _AimDate As Date
    Private _price As Single
    Private _tradeQty As String
    Private _portfolio As Single
    Private _smartstock As Single
    Private _buyandhold As Single
    Private _difference As Single
    ''' <summary>
    ''' Cash arrives as a Double but is kept in a Single field, so large or finely divided amounts
    ''' can lose precision. The trade is stored as text exactly as passed, with no parsing or
    ''' checking.
    ''' </summary>
    Sub New(ByVal sdate As Date, ByVal cash As Double, ByVal price As Single, ByVal stockqty As Integer, _
            ByVal stocktrade As String, ByVal portfolio As Single, ByVal smartstock As Single, _
            ByVal buyandhold As Single, ByVal difference As Single)
        _AimDate = sdate
        _Portcash = cash
        _price = price
        _StockQty = stockqty
        _tradeQty = stocktrade
        _portfolio = portfolio
        _smartstock = smartstock
        _buyandhold = buyandhold
        _difference = difference


    End Sub
    ''' <summary>
    ''' Stored as given; nothing here keeps it consistent with the other figures, so changing one of
    ''' them leaves it as it was.
    ''' </summary>
    Public Property difference() As Single
        Get
            Return _difference
        End Get
        Set(ByVal value As Single)
            _difference = value
        End Set

    End Property
    Public Property smartstock() As Single
        Get
            Return _smartstock
        End Get
        Set(ByVal value As Single)
            _smartstock = value
        End Set

    End Property
    Public Property buyandhold() As Single
        Get
            Return _buyandhold
        End Get
        Set(ByVal value As Single)
            _buyandhold = value
        End Set

    End Property
    Public Property sdate() As Date
        Get
            Return _AimDate
        End Get
        Set(ByVal value As Date)
            _AimDate = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the Single-precision value that the constructor stored, not the original Double
    ''' passed in.
    ''' </summary>
    Public Property cash() As Single
        Get
            Return _Portcash
        End Get
        Set(ByVal value As Single)
            _Portcash = value
        End Set

    End Property
    Public Property portfolio() As Single
        Get
            Return _portfolio
        End Get
        Set(ByVal value As Single)
            _portfolio = value
        End Set

    End Property
    Public Property price() As Single
        Get
            Return _price
        End Get
        Set(ByVal value As Single)
            _price = value
        End Set
    End Property
    Public Property stockqty() As Integer
        Get
            Return _StockQty
        End Get
        Set(ByVal value As Integer)
            _StockQty = value
        End Set
    End Property
    ''' <summary>
    ''' Returned unchanged as text, so any conversion back to a signed count happens wherever it is
    ''' read.
    ''' </summary>
    Public Property stocktrade() As String
        Get
            Return (_tradeQty)

        End Get
        Set(ByVal value As String)
            _tradeQty = value
        End Set
    End Property

End Class
