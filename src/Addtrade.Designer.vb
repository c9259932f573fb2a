<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Addtrade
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
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.TradeDateDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnedit = New System.Windows.Forms.Button()
        Me.commissionTextBox = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.PricepershareTextBox = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.tradedsharesTextBox = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.fkequityidTextBox = New System.Windows.Forms.TextBox()
        Me.pktradeidTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.deletebutton = New System.Windows.Forms.Button()
        Me.closebutton = New System.Windows.Forms.Button()
        Me.savebutton = New System.Windows.Forms.Button()
        Me.Btnupdate = New System.Windows.Forms.Button()
        Me.dataGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.SmartstockDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SmartstockDataSet = New Smartstock.smartstockDataSet()
        Me.tootltiptext = New Telerik.WinControls.UI.RadLabel()
        Me.GroupBox1.SuspendLayout()
        CType(Me.commissionTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PricepershareTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tradedsharesTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridView1.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmartstockDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmartstockDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tootltiptext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TradeDateDateTimePicker
        '
        Me.TradeDateDateTimePicker.Location = New System.Drawing.Point(49, 77)
        Me.TradeDateDateTimePicker.Name = "TradeDateDateTimePicker"
        Me.TradeDateDateTimePicker.Size = New System.Drawing.Size(125, 20)
        Me.TradeDateDateTimePicker.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Qty"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(162, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Price"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(331, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Comission"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox1.Controls.Add(Me.btnedit)
        Me.GroupBox1.Controls.Add(Me.commissionTextBox)
        Me.GroupBox1.Controls.Add(Me.PricepershareTextBox)
        Me.GroupBox1.Controls.Add(Me.tradedsharesTextBox)
        Me.GroupBox1.Controls.Add(Me.fkequityidTextBox)
        Me.GroupBox1.Controls.Add(Me.pktradeidTextBox)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TradeDateDateTimePicker)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(593, 107)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Trade Details"
        '
        'btnedit
        '
        Me.btnedit.Location = New System.Drawing.Point(182, 74)
        Me.btnedit.Name = "btnedit"
        Me.btnedit.Size = New System.Drawing.Size(75, 23)
        Me.btnedit.TabIndex = 50
        Me.btnedit.Text = "Select Row"
        Me.btnedit.UseVisualStyleBackColor = True
        '
        'commissionTextBox
        '
        Me.commissionTextBox.Culture = Nothing
        Me.commissionTextBox.Location = New System.Drawing.Point(391, 15)
        Me.commissionTextBox.Mask = "f"
        Me.commissionTextBox.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.commissionTextBox.Name = "commissionTextBox"
        Me.commissionTextBox.Size = New System.Drawing.Size(100, 20)
        Me.commissionTextBox.TabIndex = 12
        Me.commissionTextBox.Text = "0.00"
        Me.commissionTextBox.Value = "0"
        '
        'PricepershareTextBox
        '
        Me.PricepershareTextBox.Culture = Nothing
        Me.PricepershareTextBox.Location = New System.Drawing.Point(199, 15)
        Me.PricepershareTextBox.Name = "PricepershareTextBox"
        Me.PricepershareTextBox.Size = New System.Drawing.Size(100, 20)
        Me.PricepershareTextBox.TabIndex = 12
        Me.PricepershareTextBox.Text = "0"
        Me.PricepershareTextBox.Value = "0"
        '
        'tradedsharesTextBox
        '
        Me.tradedsharesTextBox.Culture = Nothing
        Me.tradedsharesTextBox.Location = New System.Drawing.Point(49, 15)
        Me.tradedsharesTextBox.Name = "tradedsharesTextBox"
        Me.tradedsharesTextBox.Size = New System.Drawing.Size(100, 20)
        Me.tradedsharesTextBox.TabIndex = 11
        Me.tradedsharesTextBox.Text = "0"
        Me.tradedsharesTextBox.Value = "0"
        '
        'fkequityidTextBox
        '
        Me.fkequityidTextBox.Enabled = False
        Me.fkequityidTextBox.Location = New System.Drawing.Point(199, 38)
        Me.fkequityidTextBox.Name = "fkequityidTextBox"
        Me.fkequityidTextBox.Size = New System.Drawing.Size(100, 20)
        Me.fkequityidTextBox.TabIndex = 10
        '
        'pktradeidTextBox
        '
        Me.pktradeidTextBox.Enabled = False
        Me.pktradeidTextBox.Location = New System.Drawing.Point(49, 38)
        Me.pktradeidTextBox.Name = "pktradeidTextBox"
        Me.pktradeidTextBox.Size = New System.Drawing.Size(100, 20)
        Me.pktradeidTextBox.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(507, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Label6"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(46, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Trade date"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "LblText"
        '
        'deletebutton
        '
        Me.deletebutton.Location = New System.Drawing.Point(179, 306)
        Me.deletebutton.Name = "deletebutton"
        Me.deletebutton.Size = New System.Drawing.Size(70, 23)
        Me.deletebutton.TabIndex = 15
        Me.deletebutton.Text = "Delete"
        Me.deletebutton.UseVisualStyleBackColor = True
        '
        'closebutton
        '
        Me.closebutton.Location = New System.Drawing.Point(255, 306)
        Me.closebutton.Name = "closebutton"
        Me.closebutton.Size = New System.Drawing.Size(75, 23)
        Me.closebutton.TabIndex = 12
        Me.closebutton.Text = "Cancel"
        Me.closebutton.UseVisualStyleBackColor = True
        '
        'savebutton
        '
        Me.savebutton.Location = New System.Drawing.Point(98, 306)
        Me.savebutton.Name = "savebutton"
        Me.savebutton.Size = New System.Drawing.Size(75, 23)
        Me.savebutton.TabIndex = 14
        Me.savebutton.Text = "Save"
        Me.savebutton.UseVisualStyleBackColor = True
        '
        'Btnupdate
        '
        Me.Btnupdate.Location = New System.Drawing.Point(17, 306)
        Me.Btnupdate.Name = "Btnupdate"
        Me.Btnupdate.Size = New System.Drawing.Size(75, 23)
        Me.Btnupdate.TabIndex = 16
        Me.Btnupdate.Text = "Update"
        Me.Btnupdate.UseVisualStyleBackColor = True
        '
        'dataGridView1
        '
        Me.dataGridView1.DataMember = "Trades"
        Me.dataGridView1.Location = New System.Drawing.Point(16, 164)
        Me.dataGridView1.MasterGridViewTemplate.AllowAddNewRow = False
        GridViewDecimalColumn1.DataType = GetType(Integer)
        GridViewDecimalColumn1.FieldAlias = "pkTradeID"
        GridViewDecimalColumn1.FieldName = "pkTradeID"
        GridViewDecimalColumn1.HeaderText = "pkTradeID"
        GridViewDecimalColumn1.IsAutoGenerated = True
        GridViewDecimalColumn1.IsVisible = False
        GridViewDecimalColumn1.UniqueName = "pkTradeID"
        GridViewDecimalColumn2.DataType = GetType(Integer)
        GridViewDecimalColumn2.FieldAlias = "fkEquityID"
        GridViewDecimalColumn2.FieldName = "fkEquityID"
        GridViewDecimalColumn2.HeaderText = "fkEquityID"
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.IsVisible = False
        GridViewDecimalColumn2.UniqueName = "fkEquityID"
        GridViewDecimalColumn3.DataType = GetType(Integer)
        GridViewDecimalColumn3.FieldAlias = "TradedShares"
        GridViewDecimalColumn3.FieldName = "TradedShares"
        GridViewDecimalColumn3.HeaderText = "Traded Shares"
        GridViewDecimalColumn3.IsAutoGenerated = True
        GridViewDecimalColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn3.UniqueName = "TradedShares"
        GridViewDecimalColumn3.Width = 100
        GridViewDecimalColumn4.DataType = GetType(Single)
        GridViewDecimalColumn4.FieldAlias = "PricePerShare"
        GridViewDecimalColumn4.FieldName = "PricePerShare"
        GridViewDecimalColumn4.HeaderText = "Price"
        GridViewDecimalColumn4.IsAutoGenerated = True
        GridViewDecimalColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn4.UniqueName = "PricePerShare"
        GridViewDecimalColumn4.Width = 100
        GridViewDecimalColumn5.DataType = GetType(Single)
        GridViewDecimalColumn5.FieldAlias = "Commission"
        GridViewDecimalColumn5.FieldName = "Commission"
        GridViewDecimalColumn5.HeaderText = "Commission"
        GridViewDecimalColumn5.IsAutoGenerated = True
        GridViewDecimalColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn5.UniqueName = "Commission"
        GridViewDecimalColumn5.Width = 100
        GridViewDateTimeColumn1.DataType = GetType(Date)
        GridViewDateTimeColumn1.FieldAlias = "TradeDate"
        GridViewDateTimeColumn1.FieldName = "TradeDate"
        GridViewDateTimeColumn1.FormatString = "{0:dd/MM/yyyy}"
        GridViewDateTimeColumn1.HeaderText = "Trade Date"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.UniqueName = "TradeDate"
        GridViewDateTimeColumn1.Width = 100
        GridViewTextBoxColumn1.FieldAlias = "BuySellType"
        GridViewTextBoxColumn1.FieldName = "BuySellType"
        GridViewTextBoxColumn1.HeaderText = "Type"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn1.UniqueName = "BuySellType"
        GridViewTextBoxColumn2.FieldAlias = "EquitySymbol"
        GridViewTextBoxColumn2.FieldName = "EquitySymbol"
        GridViewTextBoxColumn2.HeaderText = "Symbol"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.UniqueName = "EquitySymbol"
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn3.FieldAlias = "portname"
        GridViewTextBoxColumn3.FieldName = "portname"
        GridViewTextBoxColumn3.HeaderText = "Portfolio"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.UniqueName = "portname"
        GridViewTextBoxColumn3.Width = 100
        Me.dataGridView1.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.dataGridView1.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.dataGridView1.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.dataGridView1.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.dataGridView1.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn5)
        Me.dataGridView1.MasterGridViewTemplate.Columns.Add(GridViewDateTimeColumn1)
        Me.dataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.dataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.dataGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.dataGridView1.MasterGridViewTemplate.DataMember = "Trades"
        Me.dataGridView1.MasterGridViewTemplate.DataSource = Me.SmartstockDataSetBindingSource
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.Size = New System.Drawing.Size(589, 136)
        Me.dataGridView1.TabIndex = 17
        '
        'SmartstockDataSetBindingSource
        '
        Me.SmartstockDataSetBindingSource.DataSource = Me.SmartstockDataSet
        Me.SmartstockDataSetBindingSource.Position = 0
        '
        'SmartstockDataSet
        '
        Me.SmartstockDataSet.DataSetName = "smartstockDataSet"
        Me.SmartstockDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tootltiptext
        '
        Me.tootltiptext.Location = New System.Drawing.Point(17, 142)
        Me.tootltiptext.Name = "tootltiptext"
        Me.tootltiptext.RootElement.StretchHorizontally = True
        Me.tootltiptext.RootElement.StretchVertically = True
        Me.tootltiptext.RootElement.StringAlignment = System.Drawing.StringAlignment.Center
        Me.tootltiptext.Size = New System.Drawing.Size(188, 16)
        Me.tootltiptext.TabIndex = 49
        Me.tootltiptext.TabStop = False
        Me.tootltiptext.Text = "Move Mouse you will get Help about "
        '
        'Addtrade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 336)
        Me.Controls.Add(Me.tootltiptext)
        Me.Controls.Add(Me.dataGridView1)
        Me.Controls.Add(Me.Btnupdate)
        Me.Controls.Add(Me.deletebutton)
        Me.Controls.Add(Me.closebutton)
        Me.Controls.Add(Me.savebutton)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Addtrade"
        Me.Text = "Add Trade"
        Me.ThemeName = "ControlDefault"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.commissionTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PricepershareTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tradedsharesTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridView1.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmartstockDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmartstockDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tootltiptext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TradeDateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents deletebutton As System.Windows.Forms.Button
    Friend WithEvents closebutton As System.Windows.Forms.Button
    Friend WithEvents savebutton As System.Windows.Forms.Button
    Friend WithEvents fkequityidTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pktradeidTextBox As System.Windows.Forms.TextBox
    Friend WithEvents commissionTextBox As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents PricepershareTextBox As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents tradedsharesTextBox As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents Btnupdate As System.Windows.Forms.Button
    Friend WithEvents dataGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SmartstockDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SmartstockDataSet As Smartstock.smartstockDataSet
    Friend WithEvents tootltiptext As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnedit As System.Windows.Forms.Button
End Class
