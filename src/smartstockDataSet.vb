Imports System.Data.OleDb

''' <summary>
''' The tables of smartstock.mdb that the designers bind to, with their columns. The table adapters
''' fill and change them through globalVar.conn.
''' </summary>
Partial Public Class smartstockDataSet
    Inherits DataSet

    Public Sub New()
        ' Each entry is a table name, a colon, then its comma-separated columns:
        ' "qoutense:name,yahoonse" makes table qoutense with columns name and yahoonse.
        For Each table As String In {"users:Password,pkuserid,LoginID,FirstName,LastName,MinTradeAmount,BrokerFee,BeginningCash,BaseCashPercent", _
            "Portfolio:pkPortfolioID,fkUserID,PortfolioName,PortStartDate", _
            "Equity:pkEquityID,fkPortfolioID,fkUserID,EquitySymbol,OriginalPrice,OriginalShares,OriginalCash,CurrentQuotePrice,LastTradePrice,CurrentCash,CurrentShares,Commission,BuyResistance,SellResistance,PortControl,EquityStartDate,LastUpdated", _
            "Trades:pkTradeID,fkEquityID,TradedShares,PricePerShare,Commission,BuySellType,TradeDate,EquitySymbol,portname", _
            "qoutense:name,yahoonse", _
            "simtrades:sdate,cash,price,stockqty,stocktrade,portfolio,smartstock,buyandhold,difference"}
            Dim columns() As String = table.Split(":"c)
            Tables.Add(columns(0))
            For Each column As String In columns(1).Split(","c)
                ' Columns are typed Object and no primary key is set, so values keep whatever type
                ' the adapter reads, and a repeated fill appends rows instead of merging them.
                Tables(columns(0)).Columns.Add(column, GetType(Object))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Portfolio and Equity are the only tables with typed accessors; the rest are reached through
    ''' Tables by name.
    ''' </summary>
    Public ReadOnly Property Portfolio() As DataTable
        Get
            Return Tables("Portfolio")
        End Get
    End Property

    Public ReadOnly Property Equity() As DataTable
        Get
            Return Tables("Equity")
        End Get
    End Property
End Class

Namespace smartstockDataSetTableAdapters

    Public Class TableAdapter
        Inherits System.ComponentModel.Component
        ''' <summary>
        ''' Read on every Fill. A new adapter starts with it False, so filled rows add to what the
        ''' table already holds.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean

        ''' <summary>Fills the table from the query, after emptying it when ClearBeforeFill is set.</summary>
        Protected Function Fill(ByVal table As DataTable, ByVal query As String, ByVal ParamArray values() As Object) As Integer
            If ClearBeforeFill Then table.Clear()
            Dim da As New OleDbDataAdapter(query, conn)
            da.SelectCommand.Parameters.AddRange(values)
            ' Fills by the table's DataSet and name rather than the table itself, so the table
            ' must already belong to a DataSet; the count returned is the rows added.
            Return da.Fill(table.DataSet, table.TableName)
        End Function

        Protected Function Execute(ByVal query As String, ByVal ParamArray values() As Object) As Integer
            Dim com As New OleDbCommand(query, conn)
            com.Parameters.AddRange(values)
            ' Returns the number of rows the statement changed.
            Return com.ExecuteNonQuery()
        End Function
    End Class

    Public Class PortfolioTableAdapter
        Inherits TableAdapter

        Public Function FillByportfolioid(ByVal dataTable As DataTable, ByVal fkUserID As Integer) As Integer
            ' Gives all portfolios of one user, selected by fkUserID.
            Return Fill(dataTable, "SELECT * FROM Portfolio WHERE fkUserID = ?", fkUserID)
        End Function

        Public Function DeleteQuery(ByVal pkPortfolioID As Object) As Integer
            Return Execute("DELETE FROM Portfolio WHERE pkPortfolioID = ?", pkPortfolioID)
        End Function

        Public Function UpdateQuery(ByVal PortfolioName As String, ByVal PortStartDate As Date, ByVal pkPortfolioID As Object) As Integer
            ' The date is handed over as text from CStr, so its form follows the current culture.
            Return Execute("UPDATE Portfolio SET PortfolioName = ?, PortStartDate = ? WHERE pkPortfolioID = ?", PortfolioName, CStr(PortStartDate), pkPortfolioID)
        End Function
    End Class

    Public Class EquityTableAdapter
        Inherits TableAdapter

        ''' <summary>
        ''' Overloads the inherited Fill and reads every Equity row with no filter, whatever user or
        ''' portfolio it belongs to.
        ''' </summary>
        Public Overloads Function Fill(ByVal dataTable As DataTable) As Integer
            Return Fill(dataTable, "SELECT * FROM Equity")
        End Function
    End Class

    ''' <summary>
    ''' These adapters add nothing to TableAdapter, so their only public member of their own is
    ''' ClearBeforeFill.
    ''' </summary>
    Public Class qoutenseTableAdapter
        Inherits TableAdapter
    End Class

    Public Class simtradesTableAdapter
        Inherits TableAdapter
    End Class

    Public Class UsersTableAdapter
        Inherits TableAdapter
    End Class
End Namespace
