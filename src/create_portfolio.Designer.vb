<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class create_portfolio
    Inherits Telerik.WinControls.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.PortfolioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SmartstockDataSet = New Smartstock.smartstockDataSet()
        Me.SmartstockDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btnupdate = New System.Windows.Forms.Button()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.dtstartdate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.PortfolioTableAdapter = New Smartstock.smartstockDataSetTableAdapters.PortfolioTableAdapter()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.txtportfolioname = New Telerik.WinControls.UI.RadTextBox()
        Me.tootltiptext = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.PortfolioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmartstockDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmartstockDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtstartdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtportfolioname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tootltiptext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PortfolioBindingSource
        '
        Me.PortfolioBindingSource.DataMember = "Portfolio"
        Me.PortfolioBindingSource.DataSource = Me.SmartstockDataSet
        '
        'SmartstockDataSet
        '
        Me.SmartstockDataSet.DataSetName = "smartstockDataSet"
        Me.SmartstockDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SmartstockDataSetBindingSource
        '
        Me.SmartstockDataSetBindingSource.DataSource = Me.SmartstockDataSet
        Me.SmartstockDataSetBindingSource.Position = 0
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(564, 164)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.Location = New System.Drawing.Point(489, 135)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(75, 23)
        Me.btnadd.TabIndex = 2
        Me.btnadd.Text = "Add"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'btnupdate
        '
        Me.btnupdate.Location = New System.Drawing.Point(564, 135)
        Me.btnupdate.Name = "btnupdate"
        Me.btnupdate.Size = New System.Drawing.Size(75, 23)
        Me.btnupdate.TabIndex = 3
        Me.btnupdate.Text = "Update"
        Me.btnupdate.UseVisualStyleBackColor = True
        '
        'btndelete
        '
        Me.btndelete.Location = New System.Drawing.Point(489, 164)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(75, 23)
        Me.btndelete.TabIndex = 4
        Me.btndelete.Text = "Delete"
        Me.btndelete.UseVisualStyleBackColor = True
        '
        'dtstartdate
        '
        Me.dtstartdate.AutoSize = True
        Me.dtstartdate.Checked = True
        Me.dtstartdate.Culture = New System.Globalization.CultureInfo("en-IN")
        Me.dtstartdate.Format = System.Windows.Forms.DateTimePickerFormat.Long
        Me.dtstartdate.Location = New System.Drawing.Point(489, 107)
        Me.dtstartdate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtstartdate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtstartdate.Name = "dtstartdate"
        Me.dtstartdate.Size = New System.Drawing.Size(150, 22)
        Me.dtstartdate.TabIndex = 6
        Me.dtstartdate.Text = "RadDateTimePicker1"
        Me.dtstartdate.Value = New Date(2009, 5, 17, 21, 4, 8, 272)
        '
        'PortfolioTableAdapter
        '
        Me.PortfolioTableAdapter.ClearBeforeFill = True
        '
        'RadGridView1
        '
        Me.RadGridView1.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.PortfolioBindingSource, "pkPortfolioID", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N0"))
        Me.RadGridView1.DataMember = "Portfolio"
        Me.RadGridView1.Location = New System.Drawing.Point(12, 27)
        '
        'RadGridView1
        '
        Me.RadGridView1.MasterGridViewTemplate.AllowAddNewRow = False
        Me.RadGridView1.MasterGridViewTemplate.Caption = "Portfolio"
        GridViewDecimalColumn1.DataType = GetType(Integer)
        GridViewDecimalColumn1.FieldAlias = "pkPortfolioID"
        GridViewDecimalColumn1.FieldName = "pkPortfolioID"
        GridViewDecimalColumn1.HeaderText = "pkPortfolioID"
        GridViewDecimalColumn1.IsAutoGenerated = True
        GridViewDecimalColumn1.IsVisible = False
        GridViewDecimalColumn1.UniqueName = "pkPortfolioID"
        GridViewDecimalColumn2.DataType = GetType(Integer)
        GridViewDecimalColumn2.FieldAlias = "fkUserID"
        GridViewDecimalColumn2.FieldName = "fkUserID"
        GridViewDecimalColumn2.HeaderText = "fkUserID"
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.IsVisible = False
        GridViewDecimalColumn2.UniqueName = "fkUserID"
        GridViewTextBoxColumn1.FieldAlias = "PortfolioName"
        GridViewTextBoxColumn1.FieldName = "PortfolioName"
        GridViewTextBoxColumn1.HeaderText = "PortfolioName"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.UniqueName = "PortfolioName"
        GridViewDateTimeColumn1.DataType = GetType(Date)
        GridViewDateTimeColumn1.FieldAlias = "PortStartDate"
        GridViewDateTimeColumn1.FieldName = "PortStartDate"
        GridViewDateTimeColumn1.FormatString = "{0:dd/MM/yyyy}"
        GridViewDateTimeColumn1.HeaderText = "PortStartDate"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.UniqueName = "PortStartDate"
        Me.RadGridView1.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.RadGridView1.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.RadGridView1.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.RadGridView1.MasterGridViewTemplate.Columns.Add(GridViewDateTimeColumn1)
        Me.RadGridView1.MasterGridViewTemplate.DataMember = "Portfolio"
        Me.RadGridView1.MasterGridViewTemplate.DataSource = Me.SmartstockDataSetBindingSource
        Me.RadGridView1.MasterGridViewTemplate.EnableFiltering = True
        Me.RadGridView1.MasterGridViewTemplate.EnableSorting = False
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.RootElement.DataBindings.Add(New System.Windows.Forms.Binding("ClickMode", Me.PortfolioBindingSource, "pkPortfolioID", True))
        Me.RadGridView1.RootElement.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.PortfolioBindingSource, "pkPortfolioID", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N0"))
        Me.RadGridView1.Size = New System.Drawing.Size(471, 160)
        Me.RadGridView1.TabIndex = 0
        Me.RadGridView1.ThemeName = "ControlDefault"
        '
        'txtportfolioname
        '
        Me.txtportfolioname.Location = New System.Drawing.Point(489, 61)
        Me.txtportfolioname.Name = "txtportfolioname"
        Me.txtportfolioname.Size = New System.Drawing.Size(146, 20)
        Me.txtportfolioname.TabIndex = 51
        '
        'tootltiptext
        '
        Me.tootltiptext.Location = New System.Drawing.Point(13, 5)
        Me.tootltiptext.Name = "tootltiptext"
        Me.tootltiptext.Size = New System.Drawing.Size(61, 16)
        Me.tootltiptext.TabIndex = 52
        Me.tootltiptext.Text = "RadLabel3"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(490, 39)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(79, 16)
        Me.RadLabel1.TabIndex = 53
        Me.RadLabel1.Text = "Portfolio name"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(490, 88)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(57, 16)
        Me.RadLabel2.TabIndex = 54
        Me.RadLabel2.Text = "Start Date"
        '
        'create_portfolio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 199)
        Me.ControlBox = False
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.tootltiptext)
        Me.Controls.Add(Me.txtportfolioname)
        Me.Controls.Add(Me.dtstartdate)
        Me.Controls.Add(Me.btndelete)
        Me.Controls.Add(Me.btnupdate)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.RadGridView1)
        Me.Name = "create_portfolio"
        Me.Text = "Create portfolio"
        Me.ThemeName = "ControlDefault"
        CType(Me.PortfolioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmartstockDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmartstockDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtstartdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtportfolioname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tootltiptext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents SmartstockDataSet As Smartstock.smartstockDataSet
    Friend WithEvents PortfolioBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PortfolioTableAdapter As Smartstock.smartstockDataSetTableAdapters.PortfolioTableAdapter
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btnupdate As System.Windows.Forms.Button
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents SmartstockDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dtstartdate As Telerik.WinControls.UI.RadDateTimePicker
    Private WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents txtportfolioname As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents tootltiptext As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
End Class
