<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class portfolioexplorer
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbport = New System.Windows.Forms.ComboBox()
        Me.btnchart = New System.Windows.Forms.Button()
        Me.btnrecommendation = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SmartstockDataSet = New Smartstock.smartstockDataSet()
        Me.PortfolioTableAdapter = New Smartstock.smartstockDataSetTableAdapters.PortfolioTableAdapter()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Select Portfolio"
        '
        'cmbport
        '
        Me.cmbport.DisplayMember = "PortfolioName"
        Me.cmbport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbport.Location = New System.Drawing.Point(110, 15)
        Me.cmbport.Name = "cmbport"
        Me.cmbport.Size = New System.Drawing.Size(200, 21)
        Me.cmbport.TabIndex = 0
        Me.cmbport.ValueMember = "pkPortfolioID"
        '
        'btnchart
        '
        Me.btnchart.Location = New System.Drawing.Point(15, 50)
        Me.btnchart.Name = "btnchart"
        Me.btnchart.Size = New System.Drawing.Size(95, 23)
        Me.btnchart.TabIndex = 1
        Me.btnchart.Text = "Portfolio Chart"
        '
        'btnrecommendation
        '
        Me.btnrecommendation.Location = New System.Drawing.Point(115, 50)
        Me.btnrecommendation.Name = "btnrecommendation"
        Me.btnrecommendation.Size = New System.Drawing.Size(110, 23)
        Me.btnrecommendation.TabIndex = 2
        Me.btnrecommendation.Text = "Recommendation"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(235, 50)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "Close"
        '
        'SmartstockDataSet
        '
        Me.SmartstockDataSet.DataSetName = "smartstockDataSet"
        '
        'PortfolioTableAdapter
        '
        Me.PortfolioTableAdapter.ClearBeforeFill = True
        '
        'portfolioexplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 88)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnrecommendation)
        Me.Controls.Add(Me.btnchart)
        Me.Controls.Add(Me.cmbport)
        Me.Controls.Add(Me.Label1)
        Me.Name = "portfolioexplorer"
        Me.Text = "Portfolio Explorer"
        Me.ThemeName = "ControlDefault"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbport As System.Windows.Forms.ComboBox
    Friend WithEvents btnchart As System.Windows.Forms.Button
    Friend WithEvents btnrecommendation As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents SmartstockDataSet As Smartstock.smartstockDataSet
    Friend WithEvents PortfolioTableAdapter As Smartstock.smartstockDataSetTableAdapters.PortfolioTableAdapter
End Class
