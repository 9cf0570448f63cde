<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPReadings
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BPReadings))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lvReadings = New System.Windows.Forms.ListView()
        Me.cRisk = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTime = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSysDia = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colHeartRate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cArm = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colComments = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbPrintBPReport = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.tslSearchDate = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslShowAll = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOneWk = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbTwoWks = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbThreeWks = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOneMonth = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbThreeMonths = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSixMonths = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEdit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lvReadings)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(533, 288)
        Me.Panel1.TabIndex = 0
        '
        'lvReadings
        '
        Me.lvReadings.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cRisk, Me.colDate, Me.colTime, Me.colSysDia, Me.colHeartRate, Me.cArm, Me.colComments})
        Me.lvReadings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvReadings.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvReadings.FullRowSelect = True
        Me.lvReadings.GridLines = True
        Me.lvReadings.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvReadings.HideSelection = False
        Me.lvReadings.Location = New System.Drawing.Point(0, 25)
        Me.lvReadings.Name = "lvReadings"
        Me.lvReadings.Size = New System.Drawing.Size(533, 263)
        Me.lvReadings.SmallImageList = Me.ImageList1
        Me.lvReadings.TabIndex = 1
        Me.lvReadings.UseCompatibleStateImageBehavior = False
        Me.lvReadings.View = System.Windows.Forms.View.Details
        '
        'cRisk
        '
        Me.cRisk.Text = "Risk Status"
        Me.cRisk.Width = 75
        '
        'colDate
        '
        Me.colDate.Text = "Date"
        Me.colDate.Width = 85
        '
        'colTime
        '
        Me.colTime.Text = "Time of Day"
        Me.colTime.Width = 117
        '
        'colSysDia
        '
        Me.colSysDia.Text = "Sys/Dia (mmHg)"
        Me.colSysDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colSysDia.Width = 102
        '
        'colHeartRate
        '
        Me.colHeartRate.Text = "Pulse (bpm)"
        Me.colHeartRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colHeartRate.Width = 81
        '
        'cArm
        '
        Me.cArm.Text = "Arm"
        Me.cArm.Width = 40
        '
        'colComments
        '
        Me.colComments.Text = "Notes"
        Me.colComments.Width = 307
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "NormalRisk.png")
        Me.ImageList1.Images.SetKeyName(1, "WarningRisk.png")
        Me.ImageList1.Images.SetKeyName(2, "HighRisk.png")
        Me.ImageList1.Images.SetKeyName(3, "LowRisk.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPrintBPReport, Me.ToolStripComboBox1, Me.tslSearchDate, Me.ToolStripSeparator1, Me.tslShowAll, Me.ToolStripSeparator7, Me.tsbOneWk, Me.ToolStripSeparator2, Me.tsbTwoWks, Me.ToolStripSeparator3, Me.tsbThreeWks, Me.ToolStripSeparator4, Me.tsbOneMonth, Me.ToolStripSeparator9, Me.tsbThreeMonths, Me.ToolStripSeparator5, Me.tsbSixMonths, Me.ToolStripSeparator6, Me.tsbEdit, Me.ToolStripSeparator8, Me.tsbDelete})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(533, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbPrintBPReport
        '
        Me.tsbPrintBPReport.Enabled = False
        Me.tsbPrintBPReport.Image = My.Resources.Resources.print_32_h
        Me.tsbPrintBPReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintBPReport.Name = "tsbPrintBPReport"
        Me.tsbPrintBPReport.Size = New System.Drawing.Size(112, 22)
        Me.tsbPrintBPReport.Text = "Print BP Report"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ToolStripComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ToolStripComboBox1.DropDownWidth = 110
        Me.ToolStripComboBox1.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.ToolStripComboBox1.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(88, 25)
        Me.ToolStripComboBox1.Text = "Search Month"
        '
        'tslSearchDate
        '
        Me.tslSearchDate.IsLink = True
        Me.tslSearchDate.Name = "tslSearchDate"
        Me.tslSearchDate.Size = New System.Drawing.Size(66, 22)
        Me.tslSearchDate.Text = "Search Date"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tslShowAll
        '
        Me.tslShowAll.IsLink = True
        Me.tslShowAll.Name = "tslShowAll"
        Me.tslShowAll.Size = New System.Drawing.Size(18, 22)
        Me.tslShowAll.Text = "All"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsbOneWk
        '
        Me.tsbOneWk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbOneWk.Image = CType(resources.GetObject("tsbOneWk.Image"), System.Drawing.Image)
        Me.tsbOneWk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOneWk.Name = "tsbOneWk"
        Me.tsbOneWk.Size = New System.Drawing.Size(47, 22)
        Me.tsbOneWk.Text = "1 Week"
        Me.tsbOneWk.ToolTipText = "1 Week Ago."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTwoWks
        '
        Me.tsbTwoWks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbTwoWks.Image = CType(resources.GetObject("tsbTwoWks.Image"), System.Drawing.Image)
        Me.tsbTwoWks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTwoWks.Name = "tsbTwoWks"
        Me.tsbTwoWks.Size = New System.Drawing.Size(52, 22)
        Me.tsbTwoWks.Text = "2 Weeks"
        Me.tsbTwoWks.ToolTipText = "2 Weeks Ago."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbThreeWks
        '
        Me.tsbThreeWks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbThreeWks.Image = CType(resources.GetObject("tsbThreeWks.Image"), System.Drawing.Image)
        Me.tsbThreeWks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbThreeWks.Name = "tsbThreeWks"
        Me.tsbThreeWks.Size = New System.Drawing.Size(52, 22)
        Me.tsbThreeWks.Text = "3 Weeks"
        Me.tsbThreeWks.ToolTipText = "3 Weeks Ago."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbOneMonth
        '
        Me.tsbOneMonth.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbOneMonth.Image = CType(resources.GetObject("tsbOneMonth.Image"), System.Drawing.Image)
        Me.tsbOneMonth.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOneMonth.Name = "tsbOneMonth"
        Me.tsbOneMonth.Size = New System.Drawing.Size(50, 17)
        Me.tsbOneMonth.Text = "1 Month"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'tsbThreeMonths
        '
        Me.tsbThreeMonths.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbThreeMonths.Image = CType(resources.GetObject("tsbThreeMonths.Image"), System.Drawing.Image)
        Me.tsbThreeMonths.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbThreeMonths.Name = "tsbThreeMonths"
        Me.tsbThreeMonths.Size = New System.Drawing.Size(55, 17)
        Me.tsbThreeMonths.Text = "3 Months"
        Me.tsbThreeMonths.ToolTipText = "3 Months Ago."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSixMonths
        '
        Me.tsbSixMonths.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSixMonths.Image = CType(resources.GetObject("tsbSixMonths.Image"), System.Drawing.Image)
        Me.tsbSixMonths.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSixMonths.Name = "tsbSixMonths"
        Me.tsbSixMonths.Size = New System.Drawing.Size(55, 17)
        Me.tsbSixMonths.Text = "6 Months"
        Me.tsbSixMonths.ToolTipText = "6 Months Ago."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEdit
        '
        Me.tsbEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbEdit.Image = CType(resources.GetObject("tsbEdit.Image"), System.Drawing.Image)
        Me.tsbEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEdit.Name = "tsbEdit"
        Me.tsbEdit.Size = New System.Drawing.Size(41, 17)
        Me.tsbEdit.Text = "Edit..."
        Me.tsbEdit.ToolTipText = "Edit"
        Me.tsbEdit.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator8.Visible = False
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(58, 20)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.ToolTipText = "Delete BP Reading..."
        '
        'BPReadings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 288)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "BPReadings"
        Me.Text = "BPReadings"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lvReadings As System.Windows.Forms.ListView
    Friend WithEvents tsbPrintBPReport As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSysDia As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeartRate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComments As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbOneWk As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbTwoWks As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbThreeWks As System.Windows.Forms.ToolStripButton
    Friend WithEvents cArm As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbThreeMonths As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSixMonths As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslSearchDate As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cRisk As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslShowAll As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbOneMonth As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
End Class
