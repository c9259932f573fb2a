' Holds per-period stock price records and trade recommendation records, and provides helpers that
' clear, enable, disable or check the text and combo boxes on a form. Stock and Techrecommend only
' store data: each constructor fills the fields and the properties read and write them, with no
' calculation. The texthandling helpers walk only the direct children of the form or group box
' passed in, so boxes nested inside a panel or group box on a form are not reached by the form
' versions.
Imports System.Math

''' <summary>
''' One trading period's date, open, high, low, close and volume, with indicator values supplied by
''' the caller rather than computed here.
''' </summary>
Public Class Stock
    Private msdate As Date
    Private mhigh As Double
    Private mlow As Double
    Private mclose As Double
    Private mopen As Double
    Private mvolume As Integer
    Private mMovAvg21 As Double
    Private mMovAvg50 As Double
    Private mMACD As Double
    Private mCCI As Double
    ''' <summary>
    ''' Public-field record of the same prices, holding its indicator averages and MACD as Single,
    ''' plus a slot for a 200-period average.
    ''' </summary>
    Structure stockdata
        Public msdate As Date
        Public mhigh As Double
        Public mlow As Double
        Public mclose As Double
        Public mopen As Double
        Public mvolume As Integer
        Public mMovAvg As Double
        Public Mmacd As Single
        Public MSMA21 As Single
        Public MSMA50 As Single
        Public MSMA200 As Single
    End Structure

    ''' <summary>
    ''' Macdv arrives as Single and is widened to Double when stored; mCCI is not assigned, so it
    ''' keeps its default of 0.
    ''' </summary>
    Public Sub New(ByVal sdate As Date, ByVal open As Double, ByVal high As Double, ByVal low As Double, ByVal close As Double, ByVal volume As Integer, ByVal Movavg21 As Double, ByVal Movavg50 As Double, ByVal Macdv As Single)
        msdate = sdate
        mhigh = high
        mlow = low
        mclose = close
        mopen = open
        mvolume = volume
        mMovAvg21 = Movavg21
        mMovAvg50 = Movavg50
        mMACD = Macdv
    End Sub

    Public Property sdate() As Date
        Get
            Return msdate
        End Get
        Set(ByVal value As Date)
            msdate = value
        End Set
    End Property

    Public Property high() As Double
        Get
            Return mhigh
        End Get
        Set(ByVal value As Double)
            mhigh = value
        End Set
    End Property

    Public Property open() As Double
        Get
            Return mopen
        End Get
        Set(ByVal value As Double)
            mopen = value
        End Set
    End Property

    Public Property low() As Double
        Get
            Return mlow
        End Get
        Set(ByVal value As Double)
            mlow = value
        End Set
    End Property

    Public Property close() As Double
        Get
            Return mclose

        End Get
        Set(ByVal value As Double)
            mclose = value
        End Set

    End Property

    Public Property volume() As Integer
        Get
            Return mvolume
        End Get
        Set(ByVal value As Integer)
            mvolume = value
        End Set
    End Property

    ''' <summary>
    ''' The getter narrows the Double field to Single and the setter widens it back, so only about
    ''' seven significant digits survive a read, e.g. 123.456789012 comes back as roughly 123.4568.
    ''' </summary>
    Public Property MovAvg21() As Single
        Get
            Return mMovAvg21

        End Get
        Set(ByVal value As Single)
            mMovAvg21 = value
        End Set
    End Property

    Public Property MovAvg50() As Single
        Get
            Return mMovAvg50
        End Get
        Set(ByVal value As Single)
            mMovAvg50 = value
        End Set
    End Property

    Public Property MACDValue() As Single
        Get
            Return mMACD
        End Get
        Set(ByVal value As Single)
            mMACD = value
        End Set
    End Property

    Public Sub finish()
        Finalize()
    End Sub
End Class


''' <summary>
''' One recommendation entry: date, quantity held, price, advice text and profit, all passed to the
''' constructor; bflag and sflag are not set there and start as False.
''' </summary>
Public Class Techrecommend
    Private mstockqty As Integer
    Private mprice As Single
    Private madvise As String
    Private bflag As Boolean
    Private sflag As Boolean
    Private mprofit As Single
    Private mdate As Date


    ''' <summary>
    ''' Public-field record pairing the quantity held with a traded quantity, a price and an integer
    ''' trade value.
    ''' </summary>
    Structure advisedata
        Public Stockqty As Integer
        Public tradeqty As Integer
        Public price As Single
        Public trade As Integer
    End Structure

    Public Sub New(ByVal sdate As Date, ByVal stockqty As Integer, ByVal price As Single, ByVal advise As String, ByVal profit As Single)
        mstockqty = stockqty
        mprice = price
        madvise = advise
        mprofit = profit
        mdate = sdate
    End Sub

    Public Property sdate() As Date
        Get
            Return mdate
        End Get
        Set(ByVal value As Date)
            mdate = value
        End Set
    End Property

    Public Property profit() As Single
        Get
            Return mprofit
        End Get
        Set(ByVal value As Single)
            mprofit = value
        End Set
    End Property

    Public Property stockqty() As Integer
        Get
            Return mstockqty
        End Get
        Set(ByVal value As Integer)
            mstockqty = value
        End Set
    End Property

    Public Property price() As Single
        Get
            Return mprice
        End Get
        Set(ByVal value As Single)
            mprice = value
        End Set
    End Property

    Public Property advise() As String
        Get
            Return madvise
        End Get
        Set(ByVal value As String)
            madvise = value
        End Set
    End Property

End Class


Public Class texthandling

    ''' <summary>
    ''' Sets Text to an empty string on every TextBox and ComboBox directly on the form; the return
    ''' value is always Nothing.
    ''' </summary>
    Public Function cLearMe(ByRef frm As Form) As String
        For Each X As Control In frm.Controls
            If TypeOf X Is TextBox Or TypeOf X Is ComboBox Then
                X.Text = ""
            End If
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Turns on every TextBox and ComboBox directly on the form, the reverse of Disable_Txt.
    ''' </summary>
    Public Function Enable_Txt(ByRef frm As Form) As String

        For Each X As Control In frm.Controls
            If TypeOf X Is TextBox Or TypeOf X Is ComboBox Then

                X.Enabled = True
            End If
        Next

        Return Nothing
    End Function
    ''' <summary>
    ''' Checks boxes in Controls collection order and stops at the first empty one, naming it in a
    ''' message box, focusing it and returning False; returns True when none is empty, including a
    ''' form with no such boxes. Text holding only spaces counts as filled.
    ''' </summary>
    Public Function Empty_Checks(ByRef frm As Form) As Boolean
        For Each X As Control In frm.Controls
            If TypeOf X Is TextBox Or TypeOf X Is ComboBox Then
                If X.Text = "" Then

                    MsgBox(X.Name + " is empty. Please complete the field.", MsgBoxStyle.Exclamation)
                    X.Focus()
                    Return False
                End If
            End If
        Next
        Return True
    End Function


    ''' <summary>
    ''' Turns off every TextBox and ComboBox directly on the form; the return value is always
    ''' Nothing.
    ''' </summary>
    Public Function Disable_Txt(ByRef frm As Form) As String

        For Each X As Control In frm.Controls
            If TypeOf X Is TextBox Or TypeOf X Is ComboBox Then
                X.Enabled = False
            End If
        Next

        Return Nothing
    End Function
    ''' <summary>
    ''' Same clearing as cLearMe, but over a group box's own children, which the form version does
    ''' not reach.
    ''' </summary>
    Public Function cLearMegroup(ByRef frm As GroupBox) As String
        For Each X As Control In frm.Controls
            If TypeOf X Is TextBox Or TypeOf X Is ComboBox Then
                X.Text = ""
            End If
        Next
        Return Nothing
    End Function

End Class
