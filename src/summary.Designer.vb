<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class summary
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
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip()
        Me.TabItem1 = New Telerik.WinControls.UI.TabItem()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.TabItem2 = New Telerik.WinControls.UI.TabItem()
        Me.RadGridView2 = New Telerik.WinControls.UI.RadGridView()
        Me.TabItem3 = New Telerik.WinControls.UI.TabItem()
        Me.RadGridView3 = New Telerik.WinControls.UI.RadGridView()
        Me.TabItem4 = New Telerik.WinControls.UI.TabItem()
        Me.RadGridView4 = New Telerik.WinControls.UI.RadGridView()
        Me.TabItem5 = New Telerik.WinControls.UI.TabItem()
        Me.RadGridView5 = New Telerik.WinControls.UI.RadGridView()
        Me.TabItem6 = New Telerik.WinControls.UI.TabItem()
        Me.RadGridView6 = New Telerik.WinControls.UI.RadGridView()
        Me.TabItem7 = New Telerik.WinControls.UI.TabItem()
        Me.RadGridView7 = New Telerik.WinControls.UI.RadGridView()
        Me.btnclose = New System.Windows.Forms.Button()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadTabStrip1.SuspendLayout()
        Me.TabItem1.ContentPanel.SuspendLayout()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabItem2.ContentPanel.SuspendLayout()
        CType(Me.RadGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView2.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabItem3.ContentPanel.SuspendLayout()
        CType(Me.RadGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView3.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabItem4.ContentPanel.SuspendLayout()
        CType(Me.RadGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView4.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabItem5.ContentPanel.SuspendLayout()
        CType(Me.RadGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView5.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabItem6.ContentPanel.SuspendLayout()
        CType(Me.RadGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView6.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabItem7.ContentPanel.SuspendLayout()
        CType(Me.RadGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView7.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadTabStrip1
        '
        Me.RadTabStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.TabItem1, Me.TabItem2, Me.TabItem3, Me.TabItem4, Me.TabItem5, Me.TabItem6, Me.TabItem7})
        Me.RadTabStrip1.Location = New System.Drawing.Point(13, 13)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.ScrollOffsetStep = 5
        Me.RadTabStrip1.Size = New System.Drawing.Size(745, 413)
        Me.RadTabStrip1.TabIndex = 0
        Me.RadTabStrip1.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        Me.RadTabStrip1.Text = "RadTabStrip1"
        '
        'TabItem1
        '
        Me.TabItem1.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem1.CanFocus = True
        Me.TabItem1.Class = "TabItem"
        '
        'TabItem1.ContentPanel
        '
        Me.TabItem1.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem1.ContentPanel.CausesValidation = True
        Me.TabItem1.ContentPanel.Controls.Add(Me.RadGridView1)
        Me.TabItem1.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.StretchHorizontally = False
        Me.TabItem1.Text = "Top Gainers"
        Me.TabItem1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'RadGridView1
        '
        Me.RadGridView1.Location = New System.Drawing.Point(17, 14)
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.RootElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.RadGridView1.Size = New System.Drawing.Size(712, 362)
        Me.RadGridView1.TabIndex = 0
        '
        'TabItem2
        '
        Me.TabItem2.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem2.CanFocus = True
        Me.TabItem2.Class = "TabItem"
        '
        'TabItem2.ContentPanel
        '
        Me.TabItem2.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem2.ContentPanel.CausesValidation = True
        Me.TabItem2.ContentPanel.Controls.Add(Me.RadGridView2)
        Me.TabItem2.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.StretchHorizontally = False
        Me.TabItem2.Text = "Top Loosers"
        Me.TabItem2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabItem2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'RadGridView2
        '
        Me.RadGridView2.Location = New System.Drawing.Point(18, 16)
        Me.RadGridView2.Name = "RadGridView2"
        Me.RadGridView2.RootElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.RadGridView2.Size = New System.Drawing.Size(707, 356)
        Me.RadGridView2.TabIndex = 1
        '
        'TabItem3
        '
        Me.TabItem3.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem3.CanFocus = True
        Me.TabItem3.Class = "TabItem"
        '
        'TabItem3.ContentPanel
        '
        Me.TabItem3.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem3.ContentPanel.CausesValidation = True
        Me.TabItem3.ContentPanel.Controls.Add(Me.RadGridView3)
        Me.TabItem3.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.StretchHorizontally = False
        Me.TabItem3.Text = "Volume Hitter"
        Me.TabItem3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabItem3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'RadGridView3
        '
        Me.RadGridView3.Location = New System.Drawing.Point(18, 16)
        Me.RadGridView3.Name = "RadGridView3"
        Me.RadGridView3.RootElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.RadGridView3.Size = New System.Drawing.Size(707, 361)
        Me.RadGridView3.TabIndex = 1
        '
        'TabItem4
        '
        Me.TabItem4.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem4.CanFocus = True
        Me.TabItem4.Class = "TabItem"
        '
        'TabItem4.ContentPanel
        '
        Me.TabItem4.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem4.ContentPanel.CausesValidation = True
        Me.TabItem4.ContentPanel.Controls.Add(Me.RadGridView4)
        Me.TabItem4.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.StretchHorizontally = False
        Me.TabItem4.Text = "Weekly gainer"
        Me.TabItem4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabItem4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'RadGridView4
        '
        Me.RadGridView4.Location = New System.Drawing.Point(18, 16)
        Me.RadGridView4.Name = "RadGridView4"
        Me.RadGridView4.RootElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.RadGridView4.Size = New System.Drawing.Size(707, 358)
        Me.RadGridView4.TabIndex = 1
        '
        'TabItem5
        '
        Me.TabItem5.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem5.CanFocus = True
        Me.TabItem5.Class = "TabItem"
        '
        'TabItem5.ContentPanel
        '
        Me.TabItem5.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem5.ContentPanel.CausesValidation = True
        Me.TabItem5.ContentPanel.Controls.Add(Me.RadGridView5)
        Me.TabItem5.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.StretchHorizontally = False
        Me.TabItem5.Text = "Weekly Loosers"
        Me.TabItem5.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabItem5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'RadGridView5
        '
        Me.RadGridView5.Location = New System.Drawing.Point(18, 16)
        Me.RadGridView5.Name = "RadGridView5"
        Me.RadGridView5.RootElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.RadGridView5.Size = New System.Drawing.Size(707, 358)
        Me.RadGridView5.TabIndex = 1
        '
        'TabItem6
        '
        Me.TabItem6.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem6.CanFocus = True
        Me.TabItem6.Class = "TabItem"
        '
        'TabItem6.ContentPanel
        '
        Me.TabItem6.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem6.ContentPanel.CausesValidation = True
        Me.TabItem6.ContentPanel.Controls.Add(Me.RadGridView6)
        Me.TabItem6.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.StretchHorizontally = False
        Me.TabItem6.Text = "Monthy gainer"
        Me.TabItem6.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabItem6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'RadGridView6
        '
        Me.RadGridView6.Location = New System.Drawing.Point(18, 16)
        Me.RadGridView6.Name = "RadGridView6"
        Me.RadGridView6.RootElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.RadGridView6.Size = New System.Drawing.Size(707, 356)
        Me.RadGridView6.TabIndex = 1
        '
        'TabItem7
        '
        Me.TabItem7.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem7.CanFocus = True
        Me.TabItem7.Class = "TabItem"
        '
        'TabItem7.ContentPanel
        '
        Me.TabItem7.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem7.ContentPanel.CausesValidation = True
        Me.TabItem7.ContentPanel.Controls.Add(Me.RadGridView7)
        Me.TabItem7.IsSelected = True
        Me.TabItem7.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.StretchHorizontally = False
        Me.TabItem7.Text = "Monthly Looser"
        Me.TabItem7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabItem7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'RadGridView7
        '
        Me.RadGridView7.Location = New System.Drawing.Point(18, 16)
        Me.RadGridView7.Name = "RadGridView7"
        Me.RadGridView7.Size = New System.Drawing.Size(707, 356)
        Me.RadGridView7.TabIndex = 1
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(683, 432)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'summary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 466)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.RadTabStrip1)
        Me.Name = "summary"
        Me.Text = "Stock Market Overview"
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadTabStrip1.ResumeLayout(False)
        Me.TabItem1.ContentPanel.ResumeLayout(False)
        Me.TabItem1.ContentPanel.PerformLayout()
        CType(Me.RadGridView1.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabItem2.ContentPanel.ResumeLayout(False)
        Me.TabItem2.ContentPanel.PerformLayout()
        CType(Me.RadGridView2.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabItem3.ContentPanel.ResumeLayout(False)
        Me.TabItem3.ContentPanel.PerformLayout()
        CType(Me.RadGridView3.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabItem4.ContentPanel.ResumeLayout(False)
        Me.TabItem4.ContentPanel.PerformLayout()
        CType(Me.RadGridView4.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabItem5.ContentPanel.ResumeLayout(False)
        Me.TabItem5.ContentPanel.PerformLayout()
        CType(Me.RadGridView5.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabItem6.ContentPanel.ResumeLayout(False)
        Me.TabItem6.ContentPanel.PerformLayout()
        CType(Me.RadGridView6.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabItem7.ContentPanel.ResumeLayout(False)
        Me.TabItem7.ContentPanel.PerformLayout()
        CType(Me.RadGridView7.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents TabItem1 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem2 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem3 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem4 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem5 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem6 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem7 As Telerik.WinControls.UI.TabItem
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView2 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView3 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView4 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView5 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView6 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView7 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
