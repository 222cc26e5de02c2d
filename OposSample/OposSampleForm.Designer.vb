<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class OposSampleForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CloseFP As System.Windows.Forms.Button
    Public WithEvents CheckFP As System.Windows.Forms.Button
    Public WithEvents OpenFP As System.Windows.Forms.Button
    Public WithEvents CloseLD As System.Windows.Forms.Button
    Public WithEvents CheckLD As System.Windows.Forms.Button
    Public WithEvents OpenLD As System.Windows.Forms.Button
    Public WithEvents Clear As System.Windows.Forms.Button
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents [Exit] As System.Windows.Forms.Button
    Public WithEvents ZReport As System.Windows.Forms.Button
    Public WithEvents NonFiscalReceipt As System.Windows.Forms.Button
    Public WithEvents FiscalReceipt As System.Windows.Forms.Button
    Public WithEvents DisplayText As System.Windows.Forms.Button
    Public WithEvents QueryContent As System.Windows.Forms.Button
    Public WithEvents OpenDrawer As System.Windows.Forms.Button
    Public WithEvents OPOSCashDrawer1 As AxOposCashDrawer_CCO.AxOPOSCashDrawer
    Public WithEvents OPOSFiscalPrinter1 As AxOposFiscalPrinter_CCO.AxOPOSFiscalPrinter
    Public WithEvents OPOSElectronicJournal1 As AxOposElectronicJournal_CCO.AxOPOSElectronicJournal
    Public WithEvents OPOSLineDisplay1 As AxOposLineDisplay_CCO.AxOPOSLineDisplay
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label 

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OposSampleForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CloseFP = New System.Windows.Forms.Button
        Me.CheckFP = New System.Windows.Forms.Button
        Me.OpenFP = New System.Windows.Forms.Button
        Me.CloseLD = New System.Windows.Forms.Button
        Me.CheckLD = New System.Windows.Forms.Button
        Me.OpenLD = New System.Windows.Forms.Button
        Me.Clear = New System.Windows.Forms.Button
        Me.List1 = New System.Windows.Forms.ListBox
        Me.[Exit] = New System.Windows.Forms.Button
        Me.ZReport = New System.Windows.Forms.Button
        Me.NonFiscalReceipt = New System.Windows.Forms.Button
        Me.FiscalReceipt = New System.Windows.Forms.Button
        Me.DisplayText = New System.Windows.Forms.Button
        Me.QueryContent = New System.Windows.Forms.Button
        Me.OpenDrawer = New System.Windows.Forms.Button
        Me.OPOSCashDrawer1 = New AxOposCashDrawer_CCO.AxOPOSCashDrawer
        Me.OPOSFiscalPrinter1 = New AxOposFiscalPrinter_CCO.AxOPOSFiscalPrinter
        Me.OPOSElectronicJournal1 = New AxOposElectronicJournal_CCO.AxOPOSElectronicJournal
        Me.OPOSLineDisplay1 = New AxOposLineDisplay_CCO.AxOPOSLineDisplay
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.OPOSCashDrawer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OPOSFiscalPrinter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OPOSElectronicJournal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OPOSLineDisplay1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CloseFP
        '
        Me.CloseFP.BackColor = System.Drawing.SystemColors.Control
        Me.CloseFP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseFP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseFP.Location = New System.Drawing.Point(8, 192)
        Me.CloseFP.Name = "CloseFP"
        Me.CloseFP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseFP.Size = New System.Drawing.Size(129, 25)
        Me.CloseFP.TabIndex = 18
        Me.CloseFP.Text = "Disable-Release-Close"
        Me.CloseFP.UseVisualStyleBackColor = False
        '
        'CheckFP
        '
        Me.CheckFP.BackColor = System.Drawing.SystemColors.Control
        Me.CheckFP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckFP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckFP.Location = New System.Drawing.Point(8, 64)
        Me.CheckFP.Name = "CheckFP"
        Me.CheckFP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckFP.Size = New System.Drawing.Size(129, 25)
        Me.CheckFP.TabIndex = 17
        Me.CheckFP.Text = "Check Health"
        Me.CheckFP.UseVisualStyleBackColor = False
        '
        'OpenFP
        '
        Me.OpenFP.BackColor = System.Drawing.SystemColors.Control
        Me.OpenFP.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpenFP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpenFP.Location = New System.Drawing.Point(8, 32)
        Me.OpenFP.Name = "OpenFP"
        Me.OpenFP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpenFP.Size = New System.Drawing.Size(129, 25)
        Me.OpenFP.TabIndex = 16
        Me.OpenFP.Text = "Open-Claim-Enable"
        Me.OpenFP.UseVisualStyleBackColor = False
        '
        'CloseLD
        '
        Me.CloseLD.BackColor = System.Drawing.SystemColors.Control
        Me.CloseLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseLD.Location = New System.Drawing.Point(169, 128)
        Me.CloseLD.Name = "CloseLD"
        Me.CloseLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseLD.Size = New System.Drawing.Size(129, 25)
        Me.CloseLD.TabIndex = 15
        Me.CloseLD.Text = "Disable-Release-Close"
        Me.CloseLD.UseVisualStyleBackColor = False
        '
        'CheckLD
        '
        Me.CheckLD.BackColor = System.Drawing.SystemColors.Control
        Me.CheckLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckLD.Location = New System.Drawing.Point(169, 64)
        Me.CheckLD.Name = "CheckLD"
        Me.CheckLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckLD.Size = New System.Drawing.Size(129, 25)
        Me.CheckLD.TabIndex = 14
        Me.CheckLD.Text = "Check Health"
        Me.CheckLD.UseVisualStyleBackColor = False
        '
        'OpenLD
        '
        Me.OpenLD.BackColor = System.Drawing.SystemColors.Control
        Me.OpenLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpenLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpenLD.Location = New System.Drawing.Point(169, 32)
        Me.OpenLD.Name = "OpenLD"
        Me.OpenLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpenLD.Size = New System.Drawing.Size(129, 25)
        Me.OpenLD.TabIndex = 13
        Me.OpenLD.Text = "Open-Claim-Enable"
        Me.OpenLD.UseVisualStyleBackColor = False
        '
        'Clear
        '
        Me.Clear.BackColor = System.Drawing.SystemColors.Control
        Me.Clear.Cursor = System.Windows.Forms.Cursors.Default
        Me.Clear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Clear.Location = New System.Drawing.Point(384, 216)
        Me.Clear.Name = "Clear"
        Me.Clear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Clear.Size = New System.Drawing.Size(73, 25)
        Me.Clear.TabIndex = 12
        Me.Clear.Text = "Clear"
        Me.Clear.UseVisualStyleBackColor = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.Location = New System.Drawing.Point(8, 296)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(449, 134)
        Me.List1.TabIndex = 11
        '
        'Exit
        '
        Me.[Exit].BackColor = System.Drawing.SystemColors.Control
        Me.[Exit].Cursor = System.Windows.Forms.Cursors.Default
        Me.[Exit].ForeColor = System.Drawing.SystemColors.ControlText
        Me.[Exit].Location = New System.Drawing.Point(384, 256)
        Me.[Exit].Name = "Exit"
        Me.[Exit].RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.[Exit].Size = New System.Drawing.Size(73, 25)
        Me.[Exit].TabIndex = 1
        Me.[Exit].Text = "Exit"
        Me.[Exit].UseVisualStyleBackColor = False
        '
        'ZReport
        '
        Me.ZReport.BackColor = System.Drawing.SystemColors.Control
        Me.ZReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.ZReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ZReport.Location = New System.Drawing.Point(8, 160)
        Me.ZReport.Name = "ZReport"
        Me.ZReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ZReport.Size = New System.Drawing.Size(129, 25)
        Me.ZReport.TabIndex = 9
        Me.ZReport.Text = "Z Report"
        Me.ZReport.UseVisualStyleBackColor = False
        '
        'NonFiscalReceipt
        '
        Me.NonFiscalReceipt.BackColor = System.Drawing.SystemColors.Control
        Me.NonFiscalReceipt.Cursor = System.Windows.Forms.Cursors.Default
        Me.NonFiscalReceipt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NonFiscalReceipt.Location = New System.Drawing.Point(8, 128)
        Me.NonFiscalReceipt.Name = "NonFiscalReceipt"
        Me.NonFiscalReceipt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NonFiscalReceipt.Size = New System.Drawing.Size(129, 25)
        Me.NonFiscalReceipt.TabIndex = 8
        Me.NonFiscalReceipt.Text = "Non Fiscal Receipt"
        Me.NonFiscalReceipt.UseVisualStyleBackColor = False
        '
        'FiscalReceipt
        '
        Me.FiscalReceipt.BackColor = System.Drawing.SystemColors.Control
        Me.FiscalReceipt.Cursor = System.Windows.Forms.Cursors.Default
        Me.FiscalReceipt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FiscalReceipt.Location = New System.Drawing.Point(8, 96)
        Me.FiscalReceipt.Name = "FiscalReceipt"
        Me.FiscalReceipt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FiscalReceipt.Size = New System.Drawing.Size(129, 25)
        Me.FiscalReceipt.TabIndex = 7
        Me.FiscalReceipt.Text = "Fiscal Receipt"
        Me.FiscalReceipt.UseVisualStyleBackColor = False
        '
        'DisplayText
        '
        Me.DisplayText.BackColor = System.Drawing.SystemColors.Control
        Me.DisplayText.Cursor = System.Windows.Forms.Cursors.Default
        Me.DisplayText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DisplayText.Location = New System.Drawing.Point(169, 96)
        Me.DisplayText.Name = "DisplayText"
        Me.DisplayText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DisplayText.Size = New System.Drawing.Size(129, 25)
        Me.DisplayText.TabIndex = 5
        Me.DisplayText.Text = "Display Text"
        Me.DisplayText.UseVisualStyleBackColor = False
        '
        'QueryContent
        '
        Me.QueryContent.BackColor = System.Drawing.SystemColors.Control
        Me.QueryContent.Cursor = System.Windows.Forms.Cursors.Default
        Me.QueryContent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.QueryContent.Location = New System.Drawing.Point(328, 128)
        Me.QueryContent.Name = "QueryContent"
        Me.QueryContent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.QueryContent.Size = New System.Drawing.Size(129, 25)
        Me.QueryContent.TabIndex = 3
        Me.QueryContent.Text = "Query Content"
        Me.QueryContent.UseVisualStyleBackColor = False
        '
        'OpenDrawer
        '
        Me.OpenDrawer.BackColor = System.Drawing.SystemColors.Control
        Me.OpenDrawer.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpenDrawer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpenDrawer.Location = New System.Drawing.Point(328, 32)
        Me.OpenDrawer.Name = "OpenDrawer"
        Me.OpenDrawer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpenDrawer.Size = New System.Drawing.Size(129, 25)
        Me.OpenDrawer.TabIndex = 10
        Me.OpenDrawer.Text = "Open Drawer"
        Me.OpenDrawer.UseVisualStyleBackColor = False
        '
        'OPOSCashDrawer1
        '
        Me.OPOSCashDrawer1.Enabled = True
        Me.OPOSCashDrawer1.Location = New System.Drawing.Point(192, 256)
        Me.OPOSCashDrawer1.Name = "OPOSCashDrawer1"
        Me.OPOSCashDrawer1.OcxState = CType(resources.GetObject("OPOSCashDrawer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.OPOSCashDrawer1.Size = New System.Drawing.Size(41, 33)
        Me.OPOSCashDrawer1.TabIndex = 24
        '
        'OPOSFiscalPrinter1
        '
        Me.OPOSFiscalPrinter1.Enabled = True
        Me.OPOSFiscalPrinter1.Location = New System.Drawing.Point(152, 224)
        Me.OPOSFiscalPrinter1.Name = "OPOSFiscalPrinter1"
        Me.OPOSFiscalPrinter1.OcxState = CType(resources.GetObject("OPOSFiscalPrinter1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.OPOSFiscalPrinter1.Size = New System.Drawing.Size(41, 33)
        Me.OPOSFiscalPrinter1.TabIndex = 25
        '
        'OPOSElectronicJournal1
        '
        Me.OPOSElectronicJournal1.Enabled = True
        Me.OPOSElectronicJournal1.Location = New System.Drawing.Point(192, 224)
        Me.OPOSElectronicJournal1.Name = "OPOSElectronicJournal1"
        Me.OPOSElectronicJournal1.OcxState = CType(resources.GetObject("OPOSElectronicJournal1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.OPOSElectronicJournal1.Size = New System.Drawing.Size(41, 33)
        Me.OPOSElectronicJournal1.TabIndex = 26
        '
        'OPOSLineDisplay1
        '
        Me.OPOSLineDisplay1.Enabled = True
        Me.OPOSLineDisplay1.Location = New System.Drawing.Point(152, 256)
        Me.OPOSLineDisplay1.Name = "OPOSLineDisplay1"
        Me.OPOSLineDisplay1.OcxState = CType(resources.GetObject("OPOSLineDisplay1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.OPOSLineDisplay1.Size = New System.Drawing.Size(41, 33)
        Me.OPOSLineDisplay1.TabIndex = 27
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(97, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Fiscal Printer"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(169, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Line Display"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(328, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(113, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Electronic Journal"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(328, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cash Drawer"
        '
        'OposSampleForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(470, 441)
        Me.Controls.Add(Me.CloseFP)
        Me.Controls.Add(Me.CheckFP)
        Me.Controls.Add(Me.OpenFP)
        Me.Controls.Add(Me.CloseLD)
        Me.Controls.Add(Me.CheckLD)
        Me.Controls.Add(Me.OpenLD)
        Me.Controls.Add(Me.Clear)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.[Exit])
        Me.Controls.Add(Me.ZReport)
        Me.Controls.Add(Me.NonFiscalReceipt)
        Me.Controls.Add(Me.FiscalReceipt)
        Me.Controls.Add(Me.DisplayText)
        Me.Controls.Add(Me.QueryContent)
        Me.Controls.Add(Me.OpenDrawer)
        Me.Controls.Add(Me.OPOSCashDrawer1)
        Me.Controls.Add(Me.OPOSFiscalPrinter1)
        Me.Controls.Add(Me.OPOSElectronicJournal1)
        Me.Controls.Add(Me.OPOSLineDisplay1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "OposSampleForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Opos Sample"
        CType(Me.OPOSCashDrawer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OPOSFiscalPrinter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OPOSElectronicJournal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OPOSLineDisplay1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
