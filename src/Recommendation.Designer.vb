<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Recommendation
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnrecommend = New System.Windows.Forms.Button()
        Me.btnbuy = New System.Windows.Forms.Button()
        Me.btnsell = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(760, 250)
        Me.DataGridView1.TabIndex = 0
        '
        'btnrecommend
        '
        Me.btnrecommend.Location = New System.Drawing.Point(12, 272)
        Me.btnrecommend.Name = "btnrecommend"
        Me.btnrecommend.Size = New System.Drawing.Size(90, 23)
        Me.btnrecommend.TabIndex = 1
        Me.btnrecommend.Text = "Recommend"
        '
        'btnbuy
        '
        Me.btnbuy.Location = New System.Drawing.Point(108, 272)
        Me.btnbuy.Name = "btnbuy"
        Me.btnbuy.Size = New System.Drawing.Size(75, 23)
        Me.btnbuy.TabIndex = 2
        Me.btnbuy.Text = "Buy"
        '
        'btnsell
        '
        Me.btnsell.Location = New System.Drawing.Point(189, 272)
        Me.btnsell.Name = "btnsell"
        Me.btnsell.Size = New System.Drawing.Size(75, 23)
        Me.btnsell.TabIndex = 3
        Me.btnsell.Text = "Sell"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(697, 272)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 4
        Me.btnclose.Text = "Close"
        '
        'Recommendation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 307)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnsell)
        Me.Controls.Add(Me.btnbuy)
        Me.Controls.Add(Me.btnrecommend)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Recommendation"
        Me.Text = "Recommendation"
        Me.ThemeName = "ControlDefault"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnrecommend As System.Windows.Forms.Button
    Friend WithEvents btnbuy As System.Windows.Forms.Button
    Friend WithEvents btnsell As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
