Imports System.Data.OleDb
Imports System.Windows
Imports TicTacTec.TA.Library
Imports MySql.Data.MySqlClient
Imports System.Net.WebRequest
Imports System.Net.WebResponse
Imports System.IO
Imports ChartDirector

Module globalVar
    Public checks As New texthandling()
    Public talib As TicTacTec.TA.Library.Core ' global object for TA-lib
    Public conn As New OleDbConnection
    Public mysqlconn As New MySqlConnection
    Public mysqlcom As New MySqlCommand
    Public mysqlreader As MySqlDataReader
    Public RowNo As Integer ' current record no from datatable use in stockusage, stocksystemtesting 
    Public userid As Integer
    Public brokerfee As Single
    Public begincash As Single
    Public basepercent As Single
    Public TMethod As String ' trutial method stockranker
    Public Tradedshare As String ' tradedhare in stockranker
    Public Portname As String
    Public Cequityid As Integer 'stock equity in  portfolio for holding
    Public Cportid As Integer ' portfolio id in the datagrid of portfolio maintenance form
    Public Stocks() As Stock.stockdata 'for double sma (smartstockRanker)
    Public RecAIMdata As Aimdata 'for simulation (smartgridsimulation)
    ''' <summary>
    ''' Holds indexes 0 to 1500, which is 1501 entries.
    ''' </summary>
    Public AimSims(1500) As Aimdata 'for grid simulation
    Public stocksymbol As New DataTable
    Public temptable As DataTable

    Public stockdate() As Date
    Public stockopen() As Double
    Public stockhigh() As Double
    Public stocklow() As Double
    ''' <summary>
    ''' Only stockclose is preallocated, with indexes 0 to 5000; the other price arrays have no
    ''' elements until sized.
    ''' </summary>
    Public stockclose(5000) As Double
    Public stockvol() As Double
    Public sDir As String ' variable direktori aktif Application
    Public sFileName As String 'variable nama file aktif Database
    Public sFilePath As String 'variable path file lengkap Smartstock.accdb
    Public sDataDir As String ' variable direktori data
    Public sINIsetFile As String ' variable nama file SmartStock.INI Setting
    Public sSymbol As String ' variable nama file simbol daftar saham idx
    Dim Path As String
    Public iUBaData As Long ' variable jumlah data total di Idx Kolom Date
    Public internetconn As Boolean 'test internet access
    Public iLboundDataStart As Long ' variable batas bawah data yang diproses
    Public iStartIndex As Long 'variable posisi data 0 sesuai data di excel +1

    Sub DownloadPrice(ByVal URL As String, ByVal stockcode As String)
        ' Path is a module-level field, so each call overwrites it; the file name is
        ' <stockcode>.csv in the Price folder.
        Path = My.Application.Info.DirectoryPath & "\" & "Price" & "\" + stockcode + ".csv"
        ' DownloadFile without the overwrite flag throws if the file already exists, so the old
        ' price file is deleted first.
        If My.Computer.FileSystem.FileExists(Path) = True Then
            My.Computer.FileSystem.DeleteFile(Path)
        End If
        My.Computer.Network.DownloadFile( _
         URL, _
         Path)
    End Sub
    
    Public Sub IsConnection()
        Try
            Dim lookuprequest As Net.WebRequest
            Dim lookupresponse As Net.WebResponse
            Dim lookupuri As Uri
            lookupuri = New Uri(My.Settings.checkurl)
            lookuprequest = Net.WebRequest.Create(lookupuri)
            lookupresponse = lookuprequest.GetResponse
            lookupresponse.Close()
            internetconn = True
        Catch ex As Exception
            ' A failed check after an earlier success shows the error; either way internetconn
            ' ends False.
            If internetconn = True Then
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "error")
                uploaderror(ex.Message, ex.StackTrace)
                internetconn = False
            Else
                internetconn = False
            End If
        End Try
    End Sub

    Public Sub uploaderror(ByVal mess As String, ByVal sour As String)
    End Sub

    Public Sub updatesymbol()
        ' The reachability check runs only while internetconn is False; once True, it is not
        ' re-tested here.
        If internetconn = False Then
            IsConnection()
        End If
        If internetconn = True Then
            Dim urlsyms As String = My.Settings.nseweb & "/content/equities/EQUITY_L.csv"
            Dim PathSym As String = My.Application.Info.DirectoryPath & "\" & "EQUITY_L.csv"
            ' Deleted first so the new download replaces the old symbol file instead of throwing.
            If My.Computer.FileSystem.FileExists(PathSym) = True Then
                My.Computer.FileSystem.DeleteFile(PathSym)
            End If
            My.Computer.Network.DownloadFile(urlsyms, PathSym)
        End If
        ' The caption is set even when no download took place.
        MDIParent.Text = "Stock Symbol Updated"
    End Sub


    Sub main()
        MDIParent.Show()
    End Sub

End Module
