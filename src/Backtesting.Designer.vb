<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Backtesting
    Inherits Telerik.WinControls.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.SmartstockDataSet = New Smartstock.smartstockDataSet()
        Me.QoutenseBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.QoutenseTableAdapter = New Smartstock.smartstockDataSetTableAdapters.qoutenseTableAdapter()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmbsymbol = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtBuySafe = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtSellSafe = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtMintradeamount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtStockqty = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnsimulate = New System.Windows.Forms.Button()
        Me.Enddate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.startdate = New System.Windows.Forms.DateTimePicker()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ErrorBacktesting = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SimtradesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SimtradesTableAdapter = New Smartstock.smartstockDataSetTableAdapters.simtradesTableAdapter()
        Me.tootltiptext = New Telerik.WinControls.UI.RadLabel()
        Me.SimtradesDataGridView = New Telerik.WinControls.UI.RadGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        CType(Me.SmartstockDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QoutenseBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ErrorBacktesting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimtradesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tootltiptext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimtradesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SmartstockDataSet
        '
        Me.SmartstockDataSet.DataSetName = "smartstockDataSet"
        Me.SmartstockDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'QoutenseBindingSource
        '
        Me.QoutenseBindingSource.DataMember = "qoutense"
        Me.QoutenseBindingSource.DataSource = Me.SmartstockDataSet
        '
        'QoutenseTableAdapter
        '
        Me.QoutenseTableAdapter.ClearBeforeFill = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Select Equity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Cmbsymbol
        '
        Me.Cmbsymbol.DataSource = Me.QoutenseBindingSource
        Me.Cmbsymbol.DisplayMember = "name"
        Me.Cmbsymbol.FormattingEnabled = True
        Me.Cmbsymbol.Location = New System.Drawing.Point(23, 47)
        Me.Cmbsymbol.Name = "Cmbsymbol"
        Me.Cmbsymbol.Size = New System.Drawing.Size(232, 21)
        Me.Cmbsymbol.TabIndex = 3
        Me.Cmbsymbol.ValueMember = "yahoonse"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(266, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Select Start date"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox1.Controls.Add(Me.TxtBuySafe)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TxtSellSafe)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtMintradeamount)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TxtStockqty)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.btnsimulate)
        Me.GroupBox1.Controls.Add(Me.Enddate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.startdate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Cmbsymbol)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(574, 175)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Equity Selection Details"
        '
        'TxtBuySafe
        '
        Me.TxtBuySafe.AutoCompleteCustomSource.AddRange(New String() {"5", "8", "10", "12", "16", "20", "25"})
        Me.TxtBuySafe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtBuySafe.Location = New System.Drawing.Point(359, 84)
        Me.TxtBuySafe.Name = "TxtBuySafe"
        Me.TxtBuySafe.Size = New System.Drawing.Size(200, 20)
        Me.TxtBuySafe.TabIndex = 20
        Me.TxtBuySafe.Text = "8"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(299, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Sell Safe"
        '
        'TxtSellSafe
        '
        Me.TxtSellSafe.AutoCompleteCustomSource.AddRange(New String() {"5", "8", "10", "12", "16", "20", "25"})
        Me.TxtSellSafe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtSellSafe.Location = New System.Drawing.Point(359, 114)
        Me.TxtSellSafe.Name = "TxtSellSafe"
        Me.TxtSellSafe.Size = New System.Drawing.Size(200, 20)
        Me.TxtSellSafe.TabIndex = 18
        Me.TxtSellSafe.Text = "8"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(299, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Buy Safe"
        '
        'TxtMintradeamount
        '
        Me.TxtMintradeamount.AutoCompleteCustomSource.AddRange(New String() {"500", "1000", "1200", "1500", "1800", "2000", "2500", "3000", "5000", "7500", "10000", "20000"})
        Me.TxtMintradeamount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtMintradeamount.Location = New System.Drawing.Point(118, 115)
        Me.TxtMintradeamount.Name = "TxtMintradeamount"
        Me.TxtMintradeamount.Size = New System.Drawing.Size(137, 20)
        Me.TxtMintradeamount.TabIndex = 14
        Me.TxtMintradeamount.Text = "1000"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "MInTrade Amount"
        '
        'TxtStockqty
        '
        Me.TxtStockqty.AutoCompleteCustomSource.AddRange(New String() {"100", "200", "300", "400", "500", "600", "700", "800", "900", "1000", "1200", "1500", "1800", "2000", "2500", "3000", "3500", "4000", "4500", "5000", "6000", "7000", "8000", "9000", "10000", "15000", "20000", "25000", ""})
        Me.TxtStockqty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtStockqty.Location = New System.Drawing.Point(118, 88)
        Me.TxtStockqty.Name = "TxtStockqty"
        Me.TxtStockqty.Size = New System.Drawing.Size(137, 20)
        Me.TxtStockqty.TabIndex = 12
        Me.TxtStockqty.Text = "100000"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Investment"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(484, 146)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnsimulate
        '
        Me.btnsimulate.Location = New System.Drawing.Point(403, 146)
        Me.btnsimulate.Name = "btnsimulate"
        Me.btnsimulate.Size = New System.Drawing.Size(75, 23)
        Me.btnsimulate.TabIndex = 9
        Me.btnsimulate.Text = "Simulate"
        Me.btnsimulate.UseVisualStyleBackColor = True
        '
        'Enddate
        '
        Me.Enddate.Location = New System.Drawing.Point(359, 55)
        Me.Enddate.MinDate = New Date(2003, 1, 1, 0, 0, 0, 0)
        Me.Enddate.Name = "Enddate"
        Me.Enddate.Size = New System.Drawing.Size(200, 20)
        Me.Enddate.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(269, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Select End Date"
        '
        'startdate
        '
        Me.startdate.Location = New System.Drawing.Point(359, 22)
        Me.startdate.MinDate = New Date(2002, 1, 1, 0, 0, 0, 0)
        Me.startdate.Name = "startdate"
        Me.startdate.Size = New System.Drawing.Size(200, 20)
        Me.startdate.TabIndex = 6
        Me.startdate.Value = New Date(2006, 1, 1, 9, 57, 46, 0)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 46)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(149, 23)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "Price Buy/Sell"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ErrorBacktesting
        '
        Me.ErrorBacktesting.ContainerControl = Me
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'SimtradesBindingSource
        '
        Me.SimtradesBindingSource.DataSource = Me.SmartstockDataSet
        Me.SimtradesBindingSource.Position = 0
        '
        'SimtradesTableAdapter
        '
        Me.SimtradesTableAdapter.ClearBeforeFill = True
        '
        'tootltiptext
        '
        Me.tootltiptext.Location = New System.Drawing.Point(28, 192)
        Me.tootltiptext.Name = "tootltiptext"
        Me.tootltiptext.RootElement.StringAlignment = System.Drawing.StringAlignment.Center
        Me.tootltiptext.Size = New System.Drawing.Size(188, 16)
        Me.tootltiptext.TabIndex = 49
        Me.tootltiptext.Text = "Move Mouse you will get Help about "
        '
        'SimtradesDataGridView
        '
        Me.SimtradesDataGridView.Location = New System.Drawing.Point(29, 214)
        '
        '
        '
        Me.SimtradesDataGridView.MasterGridViewTemplate.AllowAddNewRow = False
        Me.SimtradesDataGridView.MasterGridViewTemplate.AllowDeleteRow = False
        Me.SimtradesDataGridView.MasterGridViewTemplate.AllowEditRow = False
        GridViewTextBoxColumn1.FieldAlias = "column0"
        GridViewTextBoxColumn1.FieldName = "sdate"
        GridViewTextBoxColumn1.HeaderText = "Date"
        GridViewTextBoxColumn1.IsAutoGenerated = False
        GridViewTextBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn1.UniqueName = "sdate"
        GridViewTextBoxColumn1.Width = 100
        GridViewTextBoxColumn2.FieldAlias = "column1"
        GridViewTextBoxColumn2.FieldName = "price"
        GridViewTextBoxColumn2.HeaderText = "price"
        GridViewTextBoxColumn2.IsAutoGenerated = False
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn2.UniqueName = "price"
        GridViewTextBoxColumn2.Width = 75
        GridViewTextBoxColumn3.FieldAlias = "column2"
        GridViewTextBoxColumn3.FieldName = "stocktrade"
        GridViewTextBoxColumn3.HeaderText = "stocktrade"
        GridViewTextBoxColumn3.IsAutoGenerated = False
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn3.UniqueName = "stocktrade"
        GridViewTextBoxColumn3.Width = 75
        GridViewTextBoxColumn4.FieldAlias = "column5"
        GridViewTextBoxColumn4.FieldName = "stockqty"
        GridViewTextBoxColumn4.HeaderText = "stockqty"
        GridViewTextBoxColumn4.IsAutoGenerated = False
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn4.UniqueName = "stockqty"
        GridViewTextBoxColumn4.Width = 75
        GridViewTextBoxColumn5.FieldAlias = "portfolio"
        GridViewTextBoxColumn5.FieldName = "portfolio"
        GridViewTextBoxColumn5.HeaderText = "portfolio"
        GridViewTextBoxColumn5.IsAutoGenerated = False
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn5.UniqueName = "portfolio"
        GridViewTextBoxColumn5.Width = 100
        GridViewTextBoxColumn6.FieldAlias = "column3"
        GridViewTextBoxColumn6.FieldName = "cash"
        GridViewTextBoxColumn6.HeaderText = "cash"
        GridViewTextBoxColumn6.IsAutoGenerated = False
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn6.UniqueName = "cash"
        GridViewTextBoxColumn6.Width = 75
        GridViewTextBoxColumn7.FieldAlias = "column4"
        GridViewTextBoxColumn7.FieldName = "smartstock"
        GridViewTextBoxColumn7.HeaderText = "smartstock"
        GridViewTextBoxColumn7.IsAutoGenerated = False
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn7.UniqueName = "smartstock"
        GridViewTextBoxColumn7.Width = 75
        GridViewTextBoxColumn8.FieldAlias = "buyandhold"
        GridViewTextBoxColumn8.FieldName = "buyandhold"
        GridViewTextBoxColumn8.HeaderText = "buyandhold"
        GridViewTextBoxColumn8.IsAutoGenerated = False
        GridViewTextBoxColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn8.UniqueName = "buyandhold"
        GridViewTextBoxColumn8.Width = 75
        GridViewTextBoxColumn9.FieldAlias = "Difference"
        GridViewTextBoxColumn9.FieldName = "difference"
        GridViewTextBoxColumn9.HeaderText = "Difference"
        GridViewTextBoxColumn9.IsAutoGenerated = False
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn9.UniqueName = "difference"
        GridViewTextBoxColumn9.Width = 100
        Me.SimtradesDataGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.SimtradesDataGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.SimtradesDataGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.SimtradesDataGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.SimtradesDataGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.SimtradesDataGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.SimtradesDataGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.SimtradesDataGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.SimtradesDataGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn9)
        Me.SimtradesDataGridView.Name = "SimtradesDataGridView"
        Me.SimtradesDataGridView.Size = New System.Drawing.Size(822, 304)
        Me.SimtradesDataGridView.TabIndex = 50
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.RadLabel1)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Location = New System.Drawing.Point(608, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(161, 171)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Chart Option"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(27, 21)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(97, 16)
        Me.RadLabel1.TabIndex = 23
        Me.RadLabel1.Text = "Select Chart Type"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(6, 74)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(149, 23)
        Me.Button3.TabIndex = 24
        Me.Button3.Text = "Compare Portfolio"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(6, 103)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(149, 23)
        Me.Button4.TabIndex = 25
        Me.Button4.Text = "Portfolio cash"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(6, 132)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(149, 23)
        Me.Button5.TabIndex = 26
        Me.Button5.Text = "Price Qty"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Backtesting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(888, 536)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.SimtradesDataGridView)
        Me.Controls.Add(Me.tootltiptext)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Backtesting"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Back Testing"
        Me.ThemeName = "ControlDefault"
        CType(Me.SmartstockDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QoutenseBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ErrorBacktesting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimtradesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tootltiptext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimtradesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SmartstockDataSet As Smartstock.smartstockDataSet
    Friend WithEvents QoutenseBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents QoutenseTableAdapter As Smartstock.smartstockDataSetTableAdapters.qoutenseTableAdapter
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmbsymbol As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Enddate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents startdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnsimulate As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TxtBuySafe As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtSellSafe As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtMintradeamount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtStockqty As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ErrorBacktesting As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SimtradesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SimtradesTableAdapter As Smartstock.smartstockDataSetTableAdapters.simtradesTableAdapter
    Friend WithEvents tootltiptext As Telerik.WinControls.UI.RadLabel
    Friend WithEvents SimtradesDataGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
