<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addequity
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
        Dim EquityStartDateLabel As System.Windows.Forms.Label
        Dim SellResistanceLabel As System.Windows.Forms.Label
        Dim BuyResistanceLabel As System.Windows.Forms.Label
        Dim CommissionBuyLabel As System.Windows.Forms.Label
        Dim OriginalSharesLabel As System.Windows.Forms.Label
        Dim OriginalPriceLabel As System.Windows.Forms.Label
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.savebutton = New System.Windows.Forms.Button()
        Me.closebutton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.EquityStartDateDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.cmbequity = New Telerik.WinControls.UI.RadComboBox()
        Me.QoutenseBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SmartstockDataSet = New Smartstock.smartstockDataSet()
        Me.cmbportid = New Telerik.WinControls.UI.RadComboBox()
        Me.PortfolioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.EquityBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SmartstockDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnupdate = New System.Windows.Forms.Button()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.RadOffice2007ScreenTipElement1 = New Telerik.WinControls.UI.RadOffice2007ScreenTipElement()
        Me.btnselect = New System.Windows.Forms.Button()
        Me.OriginalPriceTextBox = New System.Windows.Forms.TextBox()
        Me.OriginalSharesTextBox = New System.Windows.Forms.TextBox()
        Me.commissionbuyTextBox = New System.Windows.Forms.TextBox()
        Me.BuyResistanceTextBox = New System.Windows.Forms.NumericUpDown()
        Me.SellResistanceTextBox = New System.Windows.Forms.NumericUpDown()
        Me.livechart = New System.Windows.Forms.PictureBox()
        Me.PortfolioTableAdapter = New Smartstock.smartstockDataSetTableAdapters.PortfolioTableAdapter()
        Me.EquityTableAdapter = New Smartstock.smartstockDataSetTableAdapters.EquityTableAdapter()
        Me.QoutenseTableAdapter = New Smartstock.smartstockDataSetTableAdapters.qoutenseTableAdapter()
        Me.tootltiptext = New System.Windows.Forms.Label()
        Me.UsersTableAdapter1 = New Smartstock.smartstockDataSetTableAdapters.UsersTableAdapter()
        EquityStartDateLabel = New System.Windows.Forms.Label()
        SellResistanceLabel = New System.Windows.Forms.Label()
        BuyResistanceLabel = New System.Windows.Forms.Label()
        CommissionBuyLabel = New System.Windows.Forms.Label()
        OriginalSharesLabel = New System.Windows.Forms.Label()
        OriginalPriceLabel = New System.Windows.Forms.Label()
        CType(Me.cmbequity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QoutenseBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmartstockDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbportid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PortfolioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EquityBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmartstockDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuyResistanceTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SellResistanceTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.livechart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EquityStartDateLabel
        '
        EquityStartDateLabel.AutoSize = True
        EquityStartDateLabel.Location = New System.Drawing.Point(237, 120)
        EquityStartDateLabel.Name = "EquityStartDateLabel"
        EquityStartDateLabel.Size = New System.Drawing.Size(90, 13)
        EquityStartDateLabel.TabIndex = 26
        EquityStartDateLabel.Text = "Equity Start Date:"
        '
        'SellResistanceLabel
        '
        SellResistanceLabel.AutoSize = True
        SellResistanceLabel.Location = New System.Drawing.Point(237, 89)
        SellResistanceLabel.Name = "SellResistanceLabel"
        SellResistanceLabel.Size = New System.Drawing.Size(83, 13)
        SellResistanceLabel.TabIndex = 29
        SellResistanceLabel.Text = "Sell Resistance:"
        '
        'BuyResistanceLabel
        '
        BuyResistanceLabel.AutoSize = True
        BuyResistanceLabel.Location = New System.Drawing.Point(237, 65)
        BuyResistanceLabel.Name = "BuyResistanceLabel"
        BuyResistanceLabel.Size = New System.Drawing.Size(84, 13)
        BuyResistanceLabel.TabIndex = 28
        BuyResistanceLabel.Text = "Buy Resistance:"
        '
        'CommissionBuyLabel
        '
        CommissionBuyLabel.AutoSize = True
        CommissionBuyLabel.Location = New System.Drawing.Point(39, 120)
        CommissionBuyLabel.Name = "CommissionBuyLabel"
        CommissionBuyLabel.Size = New System.Drawing.Size(86, 13)
        CommissionBuyLabel.TabIndex = 24
        CommissionBuyLabel.Text = "Commission Buy:"
        '
        'OriginalSharesLabel
        '
        OriginalSharesLabel.AutoSize = True
        OriginalSharesLabel.Location = New System.Drawing.Point(39, 92)
        OriginalSharesLabel.Name = "OriginalSharesLabel"
        OriginalSharesLabel.Size = New System.Drawing.Size(81, 13)
        OriginalSharesLabel.TabIndex = 22
        OriginalSharesLabel.Text = "Original Shares:"
        '
        'OriginalPriceLabel
        '
        OriginalPriceLabel.AutoSize = True
        OriginalPriceLabel.Location = New System.Drawing.Point(39, 70)
        OriginalPriceLabel.Name = "OriginalPriceLabel"
        OriginalPriceLabel.Size = New System.Drawing.Size(72, 13)
        OriginalPriceLabel.TabIndex = 21
        OriginalPriceLabel.Text = "Original Price:"
        '
        'savebutton
        '
        Me.savebutton.Location = New System.Drawing.Point(35, 142)
        Me.savebutton.Name = "savebutton"
        Me.savebutton.Size = New System.Drawing.Size(69, 23)
        Me.savebutton.TabIndex = 8
        Me.savebutton.Text = "Add"
        Me.savebutton.UseVisualStyleBackColor = True
        '
        'closebutton
        '
        Me.closebutton.Location = New System.Drawing.Point(274, 143)
        Me.closebutton.Name = "closebutton"
        Me.closebutton.Size = New System.Drawing.Size(75, 23)
        Me.closebutton.TabIndex = 4
        Me.closebutton.Text = "Close"
        Me.closebutton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Select Portfolio"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(199, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Select Equity"
        '
        'EquityStartDateDateTimePicker
        '
        Me.EquityStartDateDateTimePicker.CustomFormat = ""
        Me.EquityStartDateDateTimePicker.Location = New System.Drawing.Point(326, 116)
        Me.EquityStartDateDateTimePicker.MinDate = New Date(1990, 1, 1, 0, 0, 0, 0)
        Me.EquityStartDateDateTimePicker.Name = "EquityStartDateDateTimePicker"
        Me.EquityStartDateDateTimePicker.Size = New System.Drawing.Size(121, 20)
        Me.EquityStartDateDateTimePicker.TabIndex = 20
        '
        'cmbequity
        '
        Me.cmbequity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbequity.DataSource = Me.QoutenseBindingSource
        Me.cmbequity.DisplayMember = "name"
        Me.cmbequity.Location = New System.Drawing.Point(202, 33)
        Me.cmbequity.Name = "cmbequity"
        Me.cmbequity.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.cmbequity.RootElement.ToolTipText = "Select the Equity you want to add."
        Me.cmbequity.Size = New System.Drawing.Size(310, 20)
        Me.cmbequity.TabIndex = 38
        Me.cmbequity.ValueMember = "yahoonse"
        '
        'QoutenseBindingSource
        '
        Me.QoutenseBindingSource.DataMember = "qoutense"
        Me.QoutenseBindingSource.DataSource = Me.SmartstockDataSet
        '
        'SmartstockDataSet
        '
        Me.SmartstockDataSet.DataSetName = "smartstockDataSet"
        Me.SmartstockDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmbportid
        '
        Me.cmbportid.DataSource = Me.PortfolioBindingSource
        Me.cmbportid.DisplayMember = "PortfolioName"
        Me.cmbportid.Location = New System.Drawing.Point(32, 32)
        Me.cmbportid.Name = "cmbportid"
        Me.cmbportid.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.cmbportid.RootElement.ToolTipText = "Select your Portfolio"
        Me.cmbportid.Size = New System.Drawing.Size(164, 20)
        Me.cmbportid.TabIndex = 39
        Me.cmbportid.ValueMember = "pkPortfolioID"
        '
        'PortfolioBindingSource
        '
        Me.PortfolioBindingSource.DataMember = "Portfolio"
        Me.PortfolioBindingSource.DataSource = Me.SmartstockDataSet
        '
        'DataGridView1
        '
        Me.DataGridView1.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.EquityBindingSource, "pkEquityID", True))
        Me.DataGridView1.DataMember = "Equity"
        Me.DataGridView1.Location = New System.Drawing.Point(26, 194)
        Me.DataGridView1.MasterGridViewTemplate.AllowAddNewRow = False
        Me.DataGridView1.MasterGridViewTemplate.Caption = "Equities"
        GridViewTextBoxColumn1.FieldAlias = "pkequityid"
        GridViewTextBoxColumn1.FieldName = "pkequityid"
        GridViewTextBoxColumn1.HeaderText = "pkequityid"
        GridViewTextBoxColumn1.IsAutoGenerated = False
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.UniqueName = "pkequityid"
        GridViewTextBoxColumn2.DataType = GetType(Integer)
        GridViewTextBoxColumn2.FieldAlias = "fkportfolioid"
        GridViewTextBoxColumn2.FieldName = "fkportfolioid"
        GridViewTextBoxColumn2.HeaderText = "fkportfolioid"
        GridViewTextBoxColumn2.IsAutoGenerated = False
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.UniqueName = "fkportfolioid"
        GridViewTextBoxColumn3.FieldAlias = "equitysymbol"
        GridViewTextBoxColumn3.FieldName = "equitysymbol"
        GridViewTextBoxColumn3.HeaderText = "Equitysymbol"
        GridViewTextBoxColumn3.IsAutoGenerated = False
        GridViewTextBoxColumn3.UniqueName = "equitysymbol"
        GridViewTextBoxColumn3.Width = 100
        GridViewTextBoxColumn4.DataType = GetType(Single)
        GridViewTextBoxColumn4.FieldAlias = "OriginalPrice"
        GridViewTextBoxColumn4.FieldName = "OriginalPrice"
        GridViewTextBoxColumn4.HeaderText = "Price"
        GridViewTextBoxColumn4.IsAutoGenerated = False
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn4.UniqueName = "OriginalPrice"
        GridViewTextBoxColumn4.Width = 100
        GridViewTextBoxColumn5.FieldAlias = "Originalshares"
        GridViewTextBoxColumn5.FieldName = "Originalshares"
        GridViewTextBoxColumn5.HeaderText = "Shares"
        GridViewTextBoxColumn5.IsAutoGenerated = False
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn5.UniqueName = "Originalshares"
        GridViewTextBoxColumn5.Width = 100
        GridViewTextBoxColumn6.FieldAlias = "commission"
        GridViewTextBoxColumn6.FieldName = "commission"
        GridViewTextBoxColumn6.HeaderText = "Commission"
        GridViewTextBoxColumn6.IsAutoGenerated = False
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn6.UniqueName = "commission"
        GridViewTextBoxColumn6.Width = 100
        GridViewTextBoxColumn7.DataType = GetType(Single)
        GridViewTextBoxColumn7.FieldAlias = "BuyResistance"
        GridViewTextBoxColumn7.FieldName = "BuyResistance"
        GridViewTextBoxColumn7.HeaderText = "Buyresistance"
        GridViewTextBoxColumn7.IsAutoGenerated = False
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn7.UniqueName = "BuyResistance"
        GridViewTextBoxColumn7.Width = 100
        GridViewTextBoxColumn8.DataType = GetType(Single)
        GridViewTextBoxColumn8.FieldAlias = "SellResistance"
        GridViewTextBoxColumn8.FieldName = "SellResistance"
        GridViewTextBoxColumn8.HeaderText = "Sellresistance"
        GridViewTextBoxColumn8.IsAutoGenerated = False
        GridViewTextBoxColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn8.UniqueName = "SellResistance"
        GridViewTextBoxColumn8.Width = 100
        GridViewTextBoxColumn9.FieldAlias = "equitystartdate"
        GridViewTextBoxColumn9.FieldName = "equitystartdate"
        GridViewTextBoxColumn9.FormatString = "{0:dd/MM/yyyy}"
        GridViewTextBoxColumn9.HeaderText = "Start date"
        GridViewTextBoxColumn9.IsAutoGenerated = False
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn9.UniqueName = "equitystartdate"
        GridViewTextBoxColumn9.Width = 100
        Me.DataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.DataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.DataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.DataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.DataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.DataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.DataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.DataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.DataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn9)
        Me.DataGridView1.MasterGridViewTemplate.DataMember = "Equity"
        Me.DataGridView1.MasterGridViewTemplate.DataSource = Me.SmartstockDataSetBindingSource
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(814, 311)
        Me.DataGridView1.TabIndex = 45
        '
        'EquityBindingSource
        '
        Me.EquityBindingSource.DataMember = "Equity"
        Me.EquityBindingSource.DataSource = Me.SmartstockDataSet
        '
        'SmartstockDataSetBindingSource
        '
        Me.SmartstockDataSetBindingSource.DataSource = Me.SmartstockDataSet
        Me.SmartstockDataSetBindingSource.Position = 0
        '
        'btnupdate
        '
        Me.btnupdate.Location = New System.Drawing.Point(110, 143)
        Me.btnupdate.Name = "btnupdate"
        Me.btnupdate.Size = New System.Drawing.Size(75, 23)
        Me.btnupdate.TabIndex = 46
        Me.btnupdate.Text = "Update"
        Me.btnupdate.UseVisualStyleBackColor = True
        '
        'btndelete
        '
        Me.btndelete.Location = New System.Drawing.Point(193, 143)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(75, 23)
        Me.btndelete.TabIndex = 47
        Me.btndelete.Text = "Delete"
        Me.btndelete.UseVisualStyleBackColor = True
        '
        'RadOffice2007ScreenTipElement1
        '
        Me.RadOffice2007ScreenTipElement1.Description = "Override this property and provide custom screentip template description in Design" & _
            "Time."
        Me.RadOffice2007ScreenTipElement1.Name = "RadOffice2007ScreenTipElement1"
        Me.RadOffice2007ScreenTipElement1.TemplateType = Nothing
        '
        'btnselect
        '
        Me.btnselect.Location = New System.Drawing.Point(518, 32)
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Size = New System.Drawing.Size(105, 23)
        Me.btnselect.TabIndex = 49
        Me.btnselect.Text = "Select Stock"
        Me.btnselect.UseVisualStyleBackColor = True
        '
        'OriginalPriceTextBox
        '
        Me.OriginalPriceTextBox.Location = New System.Drawing.Point(131, 67)
        Me.OriginalPriceTextBox.Name = "OriginalPriceTextBox"
        Me.OriginalPriceTextBox.Size = New System.Drawing.Size(100, 20)
        Me.OriginalPriceTextBox.TabIndex = 50
        '
        'OriginalSharesTextBox
        '
        Me.OriginalSharesTextBox.Location = New System.Drawing.Point(131, 90)
        Me.OriginalSharesTextBox.Name = "OriginalSharesTextBox"
        Me.OriginalSharesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.OriginalSharesTextBox.TabIndex = 51
        '
        'commissionbuyTextBox
        '
        Me.commissionbuyTextBox.Location = New System.Drawing.Point(131, 116)
        Me.commissionbuyTextBox.Name = "commissionbuyTextBox"
        Me.commissionbuyTextBox.Size = New System.Drawing.Size(100, 20)
        Me.commissionbuyTextBox.TabIndex = 52
        '
        'BuyResistanceTextBox
        '
        Me.BuyResistanceTextBox.Location = New System.Drawing.Point(327, 63)
        Me.BuyResistanceTextBox.Name = "BuyResistanceTextBox"
        Me.BuyResistanceTextBox.Size = New System.Drawing.Size(120, 20)
        Me.BuyResistanceTextBox.TabIndex = 53
        '
        'SellResistanceTextBox
        '
        Me.SellResistanceTextBox.Location = New System.Drawing.Point(326, 87)
        Me.SellResistanceTextBox.Name = "SellResistanceTextBox"
        Me.SellResistanceTextBox.Size = New System.Drawing.Size(120, 20)
        Me.SellResistanceTextBox.TabIndex = 54
        '
        'livechart
        '
        Me.livechart.ImageLocation = ""
        Me.livechart.Location = New System.Drawing.Point(453, 63)
        Me.livechart.Name = "livechart"
        Me.livechart.Size = New System.Drawing.Size(383, 122)
        Me.livechart.TabIndex = 55
        Me.livechart.TabStop = False
        '
        'PortfolioTableAdapter
        '
        Me.PortfolioTableAdapter.ClearBeforeFill = True
        '
        'EquityTableAdapter
        '
        Me.EquityTableAdapter.ClearBeforeFill = True
        '
        'QoutenseTableAdapter
        '
        Me.QoutenseTableAdapter.ClearBeforeFill = True
        '
        'tootltiptext
        '
        Me.tootltiptext.AutoSize = True
        Me.tootltiptext.Location = New System.Drawing.Point(35, 172)
        Me.tootltiptext.Name = "tootltiptext"
        Me.tootltiptext.Size = New System.Drawing.Size(39, 13)
        Me.tootltiptext.TabIndex = 56
        Me.tootltiptext.Text = "Label3"
        '
        'UsersTableAdapter1
        '
        Me.UsersTableAdapter1.ClearBeforeFill = True
        '
        'addequity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(877, 517)
        Me.ControlBox = False
        Me.Controls.Add(Me.tootltiptext)
        Me.Controls.Add(Me.livechart)
        Me.Controls.Add(Me.SellResistanceTextBox)
        Me.Controls.Add(Me.BuyResistanceTextBox)
        Me.Controls.Add(Me.commissionbuyTextBox)
        Me.Controls.Add(Me.OriginalSharesTextBox)
        Me.Controls.Add(Me.OriginalPriceTextBox)
        Me.Controls.Add(Me.btnselect)
        Me.Controls.Add(Me.btndelete)
        Me.Controls.Add(Me.btnupdate)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.cmbportid)
        Me.Controls.Add(Me.cmbequity)
        Me.Controls.Add(Me.EquityStartDateDateTimePicker)
        Me.Controls.Add(EquityStartDateLabel)
        Me.Controls.Add(SellResistanceLabel)
        Me.Controls.Add(BuyResistanceLabel)
        Me.Controls.Add(CommissionBuyLabel)
        Me.Controls.Add(OriginalSharesLabel)
        Me.Controls.Add(OriginalPriceLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.closebutton)
        Me.Controls.Add(Me.savebutton)
        Me.Name = "addequity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add New Equity"
        Me.ThemeName = "ControlDefault"
        CType(Me.cmbequity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QoutenseBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmartstockDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbportid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PortfolioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EquityBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmartstockDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuyResistanceTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SellResistanceTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.livechart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PortnameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents savebutton As System.Windows.Forms.Button
    Friend WithEvents closebutton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EquityStartDateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents SmartstockDataSet As Smartstock.smartstockDataSet
    Friend WithEvents PortfolioBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PortfolioTableAdapter As Smartstock.smartstockDataSetTableAdapters.PortfolioTableAdapter
    Friend WithEvents EquityBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EquityTableAdapter As Smartstock.smartstockDataSetTableAdapters.EquityTableAdapter
    Friend WithEvents cmbequity As Telerik.WinControls.UI.RadComboBox
    Friend WithEvents cmbportid As Telerik.WinControls.UI.RadComboBox
    Friend WithEvents QoutenseBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents QoutenseTableAdapter As Smartstock.smartstockDataSetTableAdapters.qoutenseTableAdapter
    Friend WithEvents btnupdate As System.Windows.Forms.Button
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents SmartstockDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RadOffice2007ScreenTipElement1 As Telerik.WinControls.UI.RadOffice2007ScreenTipElement
    Friend WithEvents btnselect As System.Windows.Forms.Button
    Friend WithEvents OriginalPriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OriginalSharesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents commissionbuyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BuyResistanceTextBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents SellResistanceTextBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents livechart As System.Windows.Forms.PictureBox
    Private WithEvents DataGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents tootltiptext As System.Windows.Forms.Label
    Friend WithEvents UsersTableAdapter1 As Smartstock.smartstockDataSetTableAdapters.UsersTableAdapter
End Class
