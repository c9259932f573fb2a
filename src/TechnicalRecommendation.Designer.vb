<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TechnicalRecommendation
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Cmbsymbol = New System.Windows.Forms.ComboBox()
        Me.cmbindicator = New System.Windows.Forms.ComboBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.Txtsuccess = New System.Windows.Forms.TextBox()
        Me.TxtStockqty = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnsimulate = New System.Windows.Forms.Button()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dataGrid1 = New Telerik.WinControls.UI.RadGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox1.Controls.Add(Me.Cmbsymbol)
        Me.GroupBox1.Controls.Add(Me.cmbindicator)
        Me.GroupBox1.Controls.Add(Me.RadLabel1)
        Me.GroupBox1.Controls.Add(Me.Txtsuccess)
        Me.GroupBox1.Controls.Add(Me.TxtStockqty)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.btnsimulate)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(733, 130)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Equity Details Selection"
        '
        'Cmbsymbol
        '
        Me.Cmbsymbol.DisplayMember = "name"
        Me.Cmbsymbol.FormattingEnabled = True
        Me.Cmbsymbol.Location = New System.Drawing.Point(86, 19)
        Me.Cmbsymbol.Name = "Cmbsymbol"
        Me.Cmbsymbol.Size = New System.Drawing.Size(232, 21)
        Me.Cmbsymbol.TabIndex = 16
        Me.Cmbsymbol.ValueMember = "yahoonse"
        '
        'cmbindicator
        '
        Me.cmbindicator.FormattingEnabled = True
        Me.cmbindicator.Items.AddRange(New Object() {"MACD", "CCI", "RSI", "ROC", "Stoch", "Moving Average", "Exponential MA"})
        Me.cmbindicator.Location = New System.Drawing.Point(86, 55)
        Me.cmbindicator.Name = "cmbindicator"
        Me.cmbindicator.Size = New System.Drawing.Size(164, 21)
        Me.cmbindicator.TabIndex = 10
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(11, 56)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(67, 16)
        Me.RadLabel1.TabIndex = 15
        Me.RadLabel1.Text = "Select basis"
        '
        'Txtsuccess
        '
        Me.Txtsuccess.Location = New System.Drawing.Point(513, 109)
        Me.Txtsuccess.Name = "Txtsuccess"
        Me.Txtsuccess.Size = New System.Drawing.Size(98, 20)
        Me.Txtsuccess.TabIndex = 14
        '
        'TxtStockqty
        '
        Me.TxtStockqty.AutoCompleteCustomSource.AddRange(New String() {"100", "200", "300", "400", "500", "600", "700", "800", "900", "1000", "1200", "1500", "1800", "2000", "2500", "3000", "3500", "4000", "4500", "5000", "6000", "7000", "8000", "9000", "10000", "15000", "20000", "25000", ""})
        Me.TxtStockqty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtStockqty.Location = New System.Drawing.Point(513, 83)
        Me.TxtStockqty.Name = "TxtStockqty"
        Me.TxtStockqty.Size = New System.Drawing.Size(137, 20)
        Me.TxtStockqty.TabIndex = 12
        Me.TxtStockqty.Text = "100"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(422, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Initial Stock Qty"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(275, 86)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnsimulate
        '
        Me.btnsimulate.Location = New System.Drawing.Point(86, 86)
        Me.btnsimulate.Name = "btnsimulate"
        Me.btnsimulate.Size = New System.Drawing.Size(164, 23)
        Me.btnsimulate.TabIndex = 9
        Me.btnsimulate.Text = "Simulate"
        Me.btnsimulate.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(512, 52)
        Me.DateTimePicker2.MinDate = New Date(2003, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker2.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(422, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Select End Date"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(512, 19)
        Me.DateTimePicker1.MinDate = New Date(2002, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(200, 20)
        Me.DateTimePicker1.TabIndex = 6
        Me.DateTimePicker1.Value = New Date(2006, 1, 1, 9, 57, 46, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Select Equity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(419, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Select Start date"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Simulation Result"
        '
        'dataGrid1
        '
        Me.dataGrid1.Location = New System.Drawing.Point(13, 162)
        Me.dataGrid1.Name = "dataGrid1"
        Me.dataGrid1.Size = New System.Drawing.Size(732, 330)
        Me.dataGrid1.TabIndex = 11
        '
        'TechnicalRecommendation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 504)
        Me.ControlBox = False
        Me.Controls.Add(Me.dataGrid1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "TechnicalRecommendation"
        Me.Text = "Technical Recommendation"
        Me.ThemeName = "ControlDefault"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtStockqty As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnsimulate As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txtsuccess As System.Windows.Forms.TextBox
    Friend WithEvents cmbindicator As System.Windows.Forms.ComboBox
    Friend WithEvents dataGrid1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Cmbsymbol As System.Windows.Forms.ComboBox
End Class
