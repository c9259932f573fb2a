-- Smartstock's local database: the schema that a new smartstock.mdb is made from.
CREATE TABLE users (Password TEXT, pkuserid INTEGER PRIMARY KEY, LoginID TEXT, FirstName TEXT, LastName TEXT, MinTradeAmount TEXT, BrokerFee TEXT, BeginningCash TEXT, BaseCashPercent TEXT);
CREATE TABLE Portfolio (pkPortfolioID INTEGER PRIMARY KEY AUTOINCREMENT, fkUserID INTEGER, PortfolioName TEXT, PortStartDate TEXT);
CREATE TABLE Equity (pkEquityID INTEGER PRIMARY KEY AUTOINCREMENT, fkPortfolioID INTEGER, fkUserID INTEGER, EquitySymbol TEXT, OriginalPrice DOUBLE, OriginalShares DOUBLE, OriginalCash DOUBLE, CurrentQuotePrice DOUBLE, LastTradePrice DOUBLE, CurrentCash DOUBLE, CurrentShares DOUBLE, Commission DOUBLE, BuyResistance DOUBLE, SellResistance DOUBLE, PortControl DOUBLE, EquityStartDate TEXT, LastUpdated TEXT);
CREATE TABLE Trades (pkTradeID INTEGER PRIMARY KEY AUTOINCREMENT, fkEquityID INTEGER, TradedShares DOUBLE, PricePerShare DOUBLE, Commission DOUBLE, BuySellType TEXT, TradeDate TEXT, EquitySymbol TEXT, portname TEXT);
CREATE TABLE qoutense (name TEXT, yahoonse TEXT);
CREATE TABLE simtrades (sdate TEXT, cash DOUBLE, price DOUBLE, stockqty INTEGER, stocktrade TEXT, portfolio DOUBLE, smartstock DOUBLE, buyandhold DOUBLE, difference DOUBLE);
