<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Download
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CmbSymbol = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.chartpriceregion = New ChartDirector.WinChartViewer()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartpriceregion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(325, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(168, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Download Entire History"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CmbSymbol
        '
        Me.CmbSymbol.DisplayMember = "yahoonse"
        Me.CmbSymbol.FormattingEnabled = True
        Me.CmbSymbol.Location = New System.Drawing.Point(120, 28)
        Me.CmbSymbol.Name = "CmbSymbol"
        Me.CmbSymbol.Size = New System.Drawing.Size(199, 21)
        Me.CmbSymbol.TabIndex = 1
        Me.CmbSymbol.ValueMember = "yahoonse"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Stock"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(499, 28)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 5
        '
        'RadGridView1
        '
        Me.RadGridView1.Location = New System.Drawing.Point(43, 61)
        '
        '
        '
        Me.RadGridView1.MasterGridViewTemplate.AllowAddNewRow = False
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(531, 338)
        Me.RadGridView1.TabIndex = 6
        '
        'chartpriceregion
        '
        Me.chartpriceregion.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.chartpriceregion.Dock = System.Windows.Forms.DockStyle.Right
        Me.chartpriceregion.Location = New System.Drawing.Point(600, 0)
        Me.chartpriceregion.Name = "chartpriceregion"
        Me.chartpriceregion.Size = New System.Drawing.Size(710, 515)
        Me.chartpriceregion.TabIndex = 13
        Me.chartpriceregion.TabStop = False
        '
        'Download
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1310, 515)
        Me.Controls.Add(Me.chartpriceregion)
        Me.Controls.Add(Me.RadGridView1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbSymbol)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Download"
        Me.Text = "Download History"
        Me.ThemeName = "ControlDefault"
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartpriceregion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CmbSymbol As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents chartpriceregion As ChartDirector.WinChartViewer
End Class
