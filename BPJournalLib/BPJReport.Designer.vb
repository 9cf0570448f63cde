<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPJReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.BPStudyAvgsBindingSrc = New System.Windows.Forms.BindingSource(Me.components)
        Me.BPSpecificAvgsBindingSrc = New System.Windows.Forms.BindingSource(Me.components)
        Me.BPReadingsBindingSrc = New System.Windows.Forms.BindingSource(Me.components)
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell6 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell8 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell11 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell12 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell13 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell14 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell81 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell15 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell16 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell17 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell50 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell51 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell52 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell53 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell54 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell55 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell56 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell57 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell58 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell59 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell60 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell61 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell18 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell19 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell20 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell21 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell22 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell23 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell24 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell25 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell26 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell27 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell28 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell29 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell30 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell31 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell32 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell33 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell34 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell35 = New DevExpress.XtraReports.UI.XRTableCell
        Me.lblStatus = New DevExpress.XtraReports.UI.XRLabel
        Me.XrTableCell36 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell37 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell38 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell39 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell40 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrMaxSys = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrMaxDia = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrMaxHR = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrMaxMap = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell41 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrMinSys = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrMinDia = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrMinHR = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrMinMap = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell42 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrAvgSys = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrAvgDia = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrAvgHR = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrAvgMap = New DevExpress.XtraReports.UI.XRTableCell
        Me.lblStatus2 = New DevExpress.XtraReports.UI.XRLabel
        Me.ReadingsGrid = New System.Windows.Forms.DataGridView
        Me.colRisk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDatex = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTimeOfDay = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSysDia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPulse = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colArm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart
        CType(Me.BPStudyAvgsBindingSrc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPSpecificAvgsBindingSrc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPReadingsBindingSrc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadingsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BPStudyAvgsBindingSrc
        '
        Me.BPStudyAvgsBindingSrc.DataSource = GetType(BPJournalLib.ReportOptions)
        '
        'BPSpecificAvgsBindingSrc
        '
        Me.BPSpecificAvgsBindingSrc.DataSource = GetType(BPJournalLib.ReportOptions)
        '
        'BPReadingsBindingSrc
        '
        Me.BPReadingsBindingSrc.DataSource = GetType(BPJournalLib.ReportOptions)
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.Text = "Blood Pressure Report"
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell1.Location = New System.Drawing.Point(10, 44)
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell1.Text = "Name:"
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Location = New System.Drawing.Point(130, 44)
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Size = New System.Drawing.Size(300, 20)
        Me.XrTableCell2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPStudyAvgsBindingSrc, "Name", True))
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell3.Location = New System.Drawing.Point(130, 74)
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell3.Text = "Last 7 days"
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell4.Location = New System.Drawing.Point(250, 74)
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell4.Text = "Last 30 days"
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell5.Location = New System.Drawing.Point(370, 74)
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell5.Text = "Last 90 days"
        '
        'XrTableCell6
        '
        Me.XrTableCell6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell6.Location = New System.Drawing.Point(490, 74)
        Me.XrTableCell6.Name = "XrTableCell6"
        Me.XrTableCell6.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell6.Text = "BP Status"
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Location = New System.Drawing.Point(10, 96)
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell7.Text = "Sys/Dia"
        '
        'XrTableCell8
        '
        Me.XrTableCell8.Location = New System.Drawing.Point(10, 118)
        Me.XrTableCell8.Name = "XrTableCell8"
        Me.XrTableCell8.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell8.Text = "Pulse"
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Location = New System.Drawing.Point(130, 96)
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPStudyAvgsBindingSrc, "SevenDayBP", True))
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Location = New System.Drawing.Point(130, 118)
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell10.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPStudyAvgsBindingSrc, "SevenDayPulse", True))
        '
        'XrTableCell11
        '
        Me.XrTableCell11.Location = New System.Drawing.Point(250, 96)
        Me.XrTableCell11.Name = "XrTableCell11"
        Me.XrTableCell11.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell11.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPStudyAvgsBindingSrc, "ThirtyDayBP", True))
        '
        'XrTableCell12
        '
        Me.XrTableCell12.Location = New System.Drawing.Point(250, 118)
        Me.XrTableCell12.Name = "XrTableCell12"
        Me.XrTableCell12.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell12.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPStudyAvgsBindingSrc, "ThirtyDayPulse", True))
        '
        'XrTableCell13
        '
        Me.XrTableCell13.Location = New System.Drawing.Point(370, 96)
        Me.XrTableCell13.Name = "XrTableCell13"
        Me.XrTableCell13.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell13.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPStudyAvgsBindingSrc, "NintyDayBP", True))
        '
        'XrTableCell14
        '
        Me.XrTableCell14.Location = New System.Drawing.Point(370, 118)
        Me.XrTableCell14.Name = "XrTableCell14"
        Me.XrTableCell14.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell14.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPStudyAvgsBindingSrc, "NintyDayPulse", True))
        '
        'XrTableCell81
        '
        Me.XrTableCell81.Location = New System.Drawing.Point(490, 96)
        Me.XrTableCell81.Name = "XrTableCell81"
        Me.XrTableCell81.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell81.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPStudyAvgsBindingSrc, "BPStatus", True))
        '
        'XrTableCell15
        '
        Me.XrTableCell15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell15.Location = New System.Drawing.Point(10, 150)
        Me.XrTableCell15.Name = "XrTableCell15"
        Me.XrTableCell15.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell15.Text = "Time of Day Averages"
        '
        'XrTableCell16
        '
        Me.XrTableCell16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell16.Location = New System.Drawing.Point(180, 150)
        Me.XrTableCell16.Name = "XrTableCell16"
        Me.XrTableCell16.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell16.Text = "Sys/Dia"
        '
        'XrTableCell17
        '
        Me.XrTableCell17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell17.Location = New System.Drawing.Point(270, 150)
        Me.XrTableCell17.Name = "XrTableCell17"
        Me.XrTableCell17.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell17.Text = "Pulse"
        '
        'XrTableCell50
        '
        Me.XrTableCell50.Location = New System.Drawing.Point(10, 172)
        Me.XrTableCell50.Name = "XrTableCell50"
        Me.XrTableCell50.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell50.Text = "All readings:"
        '
        'XrTableCell51
        '
        Me.XrTableCell51.Location = New System.Drawing.Point(180, 172)
        Me.XrTableCell51.Name = "XrTableCell51"
        Me.XrTableCell51.Size = New System.Drawing.Size(80, 20)
        '
        'XrTableCell52
        '
        Me.XrTableCell52.Location = New System.Drawing.Point(270, 172)
        Me.XrTableCell52.Name = "XrTableCell52"
        Me.XrTableCell52.Size = New System.Drawing.Size(80, 20)
        '
        'XrTableCell53
        '
        Me.XrTableCell53.Location = New System.Drawing.Point(10, 194)
        Me.XrTableCell53.Name = "XrTableCell53"
        Me.XrTableCell53.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell53.Text = "Mornings:"
        '
        'XrTableCell54
        '
        Me.XrTableCell54.Location = New System.Drawing.Point(180, 194)
        Me.XrTableCell54.Name = "XrTableCell54"
        Me.XrTableCell54.Size = New System.Drawing.Size(80, 20)
        '
        'XrTableCell55
        '
        Me.XrTableCell55.Location = New System.Drawing.Point(270, 194)
        Me.XrTableCell55.Name = "XrTableCell55"
        Me.XrTableCell55.Size = New System.Drawing.Size(80, 20)
        '
        'XrTableCell56
        '
        Me.XrTableCell56.Location = New System.Drawing.Point(10, 216)
        Me.XrTableCell56.Name = "XrTableCell56"
        Me.XrTableCell56.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell56.Text = "Afternoons:"
        '
        'XrTableCell57
        '
        Me.XrTableCell57.Location = New System.Drawing.Point(180, 216)
        Me.XrTableCell57.Name = "XrTableCell57"
        Me.XrTableCell57.Size = New System.Drawing.Size(80, 20)
        '
        'XrTableCell58
        '
        Me.XrTableCell58.Location = New System.Drawing.Point(270, 216)
        Me.XrTableCell58.Name = "XrTableCell58"
        Me.XrTableCell58.Size = New System.Drawing.Size(80, 20)
        '
        'XrTableCell59
        '
        Me.XrTableCell59.Location = New System.Drawing.Point(10, 238)
        Me.XrTableCell59.Name = "XrTableCell59"
        Me.XrTableCell59.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell59.Text = "Evenings:"
        '
        'XrTableCell60
        '
        Me.XrTableCell60.Location = New System.Drawing.Point(180, 238)
        Me.XrTableCell60.Name = "XrTableCell60"
        Me.XrTableCell60.Size = New System.Drawing.Size(80, 20)
        '
        'XrTableCell61
        '
        Me.XrTableCell61.Location = New System.Drawing.Point(270, 238)
        Me.XrTableCell61.Name = "XrTableCell61"
        Me.XrTableCell61.Size = New System.Drawing.Size(80, 20)
        '
        'XrTableCell18
        '
        Me.XrTableCell18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell18.Location = New System.Drawing.Point(380, 150)
        Me.XrTableCell18.Name = "XrTableCell18"
        Me.XrTableCell18.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell18.Text = "Specific Averages"
        '
        'XrTableCell19
        '
        Me.XrTableCell19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell19.Location = New System.Drawing.Point(550, 150)
        Me.XrTableCell19.Name = "XrTableCell19"
        Me.XrTableCell19.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell19.Text = "Sys/Dia"
        '
        'XrTableCell20
        '
        Me.XrTableCell20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell20.Location = New System.Drawing.Point(640, 150)
        Me.XrTableCell20.Name = "XrTableCell20"
        Me.XrTableCell20.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell20.Text = "Pulse"
        '
        'XrTableCell21
        '
        Me.XrTableCell21.Location = New System.Drawing.Point(380, 172)
        Me.XrTableCell21.Name = "XrTableCell21"
        Me.XrTableCell21.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell21.Text = "Left arm:"
        '
        'XrTableCell22
        '
        Me.XrTableCell22.Location = New System.Drawing.Point(550, 172)
        Me.XrTableCell22.Name = "XrTableCell22"
        Me.XrTableCell22.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell22.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "LeftArmBP", True))
        '
        'XrTableCell23
        '
        Me.XrTableCell23.Location = New System.Drawing.Point(640, 172)
        Me.XrTableCell23.Name = "XrTableCell23"
        Me.XrTableCell23.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell23.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "LeftArmPulse", True))
        '
        'XrTableCell24
        '
        Me.XrTableCell24.Location = New System.Drawing.Point(380, 194)
        Me.XrTableCell24.Name = "XrTableCell24"
        Me.XrTableCell24.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell24.Text = "Right arm:"
        '
        'XrTableCell25
        '
        Me.XrTableCell25.Location = New System.Drawing.Point(550, 194)
        Me.XrTableCell25.Name = "XrTableCell25"
        Me.XrTableCell25.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell25.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "RightArmBP", True))
        '
        'XrTableCell26
        '
        Me.XrTableCell26.Location = New System.Drawing.Point(640, 194)
        Me.XrTableCell26.Name = "XrTableCell26"
        Me.XrTableCell26.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell26.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "RightArmPulse", True))
        '
        'XrTableCell27
        '
        Me.XrTableCell27.Location = New System.Drawing.Point(380, 216)
        Me.XrTableCell27.Name = "XrTableCell27"
        Me.XrTableCell27.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell27.Text = "Low stress:"
        '
        'XrTableCell28
        '
        Me.XrTableCell28.Location = New System.Drawing.Point(550, 216)
        Me.XrTableCell28.Name = "XrTableCell28"
        Me.XrTableCell28.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell28.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "LowStressBP", True))
        '
        'XrTableCell29
        '
        Me.XrTableCell29.Location = New System.Drawing.Point(640, 216)
        Me.XrTableCell29.Name = "XrTableCell29"
        Me.XrTableCell29.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell29.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "LowStressPulse", True))
        '
        'XrTableCell30
        '
        Me.XrTableCell30.Location = New System.Drawing.Point(380, 238)
        Me.XrTableCell30.Name = "XrTableCell30"
        Me.XrTableCell30.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell30.Text = "Medium stress:"
        '
        'XrTableCell31
        '
        Me.XrTableCell31.Location = New System.Drawing.Point(550, 238)
        Me.XrTableCell31.Name = "XrTableCell31"
        Me.XrTableCell31.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell31.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "MedStressBP", True))
        '
        'XrTableCell32
        '
        Me.XrTableCell32.Location = New System.Drawing.Point(640, 238)
        Me.XrTableCell32.Name = "XrTableCell32"
        Me.XrTableCell32.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell32.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "MedStressPulse", True))
        '
        'XrTableCell33
        '
        Me.XrTableCell33.Location = New System.Drawing.Point(380, 260)
        Me.XrTableCell33.Name = "XrTableCell33"
        Me.XrTableCell33.Size = New System.Drawing.Size(160, 20)
        Me.XrTableCell33.Text = "High stress:"
        '
        'XrTableCell34
        '
        Me.XrTableCell34.Location = New System.Drawing.Point(550, 260)
        Me.XrTableCell34.Name = "XrTableCell34"
        Me.XrTableCell34.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell34.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "HighStressBP", True))
        '
        'XrTableCell35
        '
        Me.XrTableCell35.Location = New System.Drawing.Point(640, 260)
        Me.XrTableCell35.Name = "XrTableCell35"
        Me.XrTableCell35.Size = New System.Drawing.Size(80, 20)
        Me.XrTableCell35.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BPSpecificAvgsBindingSrc, "HighStressPulse", True))
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(10, 290)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(700, 20)
        '
        'XrTableCell36
        '
        Me.XrTableCell36.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell36.Location = New System.Drawing.Point(130, 314)
        Me.XrTableCell36.Name = "XrTableCell36"
        Me.XrTableCell36.Size = New System.Drawing.Size(90, 20)
        Me.XrTableCell36.Text = "Systolic"
        '
        'XrTableCell37
        '
        Me.XrTableCell37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell37.Location = New System.Drawing.Point(230, 314)
        Me.XrTableCell37.Name = "XrTableCell37"
        Me.XrTableCell37.Size = New System.Drawing.Size(90, 20)
        Me.XrTableCell37.Text = "Diastolic"
        '
        'XrTableCell38
        '
        Me.XrTableCell38.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell38.Location = New System.Drawing.Point(330, 314)
        Me.XrTableCell38.Name = "XrTableCell38"
        Me.XrTableCell38.Size = New System.Drawing.Size(90, 20)
        Me.XrTableCell38.Text = "Pulse"
        '
        'XrTableCell39
        '
        Me.XrTableCell39.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell39.Location = New System.Drawing.Point(430, 314)
        Me.XrTableCell39.Name = "XrTableCell39"
        Me.XrTableCell39.Size = New System.Drawing.Size(90, 20)
        Me.XrTableCell39.Text = "MAP"
        '
        'XrTableCell40
        '
        Me.XrTableCell40.Location = New System.Drawing.Point(10, 336)
        Me.XrTableCell40.Name = "XrTableCell40"
        Me.XrTableCell40.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell40.Text = "Maximum"
        '
        'XrMaxSys
        '
        Me.XrMaxSys.Location = New System.Drawing.Point(130, 336)
        Me.XrMaxSys.Name = "XrMaxSys"
        Me.XrMaxSys.Size = New System.Drawing.Size(90, 20)
        '
        'XrMaxDia
        '
        Me.XrMaxDia.Location = New System.Drawing.Point(230, 336)
        Me.XrMaxDia.Name = "XrMaxDia"
        Me.XrMaxDia.Size = New System.Drawing.Size(90, 20)
        '
        'XrMaxHR
        '
        Me.XrMaxHR.Location = New System.Drawing.Point(330, 336)
        Me.XrMaxHR.Name = "XrMaxHR"
        Me.XrMaxHR.Size = New System.Drawing.Size(90, 20)
        '
        'XrMaxMap
        '
        Me.XrMaxMap.Location = New System.Drawing.Point(430, 336)
        Me.XrMaxMap.Name = "XrMaxMap"
        Me.XrMaxMap.Size = New System.Drawing.Size(90, 20)
        '
        'XrTableCell41
        '
        Me.XrTableCell41.Location = New System.Drawing.Point(10, 358)
        Me.XrTableCell41.Name = "XrTableCell41"
        Me.XrTableCell41.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell41.Text = "Minimum"
        '
        'XrMinSys
        '
        Me.XrMinSys.Location = New System.Drawing.Point(130, 358)
        Me.XrMinSys.Name = "XrMinSys"
        Me.XrMinSys.Size = New System.Drawing.Size(90, 20)
        '
        'XrMinDia
        '
        Me.XrMinDia.Location = New System.Drawing.Point(230, 358)
        Me.XrMinDia.Name = "XrMinDia"
        Me.XrMinDia.Size = New System.Drawing.Size(90, 20)
        '
        'XrMinHR
        '
        Me.XrMinHR.Location = New System.Drawing.Point(330, 358)
        Me.XrMinHR.Name = "XrMinHR"
        Me.XrMinHR.Size = New System.Drawing.Size(90, 20)
        '
        'XrMinMap
        '
        Me.XrMinMap.Location = New System.Drawing.Point(430, 358)
        Me.XrMinMap.Name = "XrMinMap"
        Me.XrMinMap.Size = New System.Drawing.Size(90, 20)
        '
        'XrTableCell42
        '
        Me.XrTableCell42.Location = New System.Drawing.Point(10, 380)
        Me.XrTableCell42.Name = "XrTableCell42"
        Me.XrTableCell42.Size = New System.Drawing.Size(110, 20)
        Me.XrTableCell42.Text = "Average"
        '
        'XrAvgSys
        '
        Me.XrAvgSys.Location = New System.Drawing.Point(130, 380)
        Me.XrAvgSys.Name = "XrAvgSys"
        Me.XrAvgSys.Size = New System.Drawing.Size(90, 20)
        '
        'XrAvgDia
        '
        Me.XrAvgDia.Location = New System.Drawing.Point(230, 380)
        Me.XrAvgDia.Name = "XrAvgDia"
        Me.XrAvgDia.Size = New System.Drawing.Size(90, 20)
        '
        'XrAvgHR
        '
        Me.XrAvgHR.Location = New System.Drawing.Point(330, 380)
        Me.XrAvgHR.Name = "XrAvgHR"
        Me.XrAvgHR.Size = New System.Drawing.Size(90, 20)
        '
        'XrAvgMap
        '
        Me.XrAvgMap.Location = New System.Drawing.Point(430, 380)
        Me.XrAvgMap.Name = "XrAvgMap"
        Me.XrAvgMap.Size = New System.Drawing.Size(90, 20)
        '
        'lblStatus2
        '
        Me.lblStatus2.Location = New System.Drawing.Point(10, 414)
        Me.lblStatus2.Name = "lblStatus2"
        Me.lblStatus2.Size = New System.Drawing.Size(700, 20)
        '
        'ReadingsGrid
        '
        Me.ReadingsGrid.AllowUserToAddRows = False
        Me.ReadingsGrid.AutoGenerateColumns = False
        Me.ReadingsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRisk, Me.colDatex, Me.colTimeOfDay, Me.colSysDia, Me.colPulse, Me.colArm, Me.colNotes})
        Me.ReadingsGrid.DataSource = Me.BPReadingsBindingSrc
        Me.ReadingsGrid.Location = New System.Drawing.Point(10, 440)
        Me.ReadingsGrid.Name = "ReadingsGrid"
        Me.ReadingsGrid.ReadOnly = True
        Me.ReadingsGrid.RowHeadersVisible = False
        Me.ReadingsGrid.Size = New System.Drawing.Size(740, 220)
        '
        'colRisk
        '
        Me.colRisk.DataPropertyName = "Risk"
        Me.colRisk.HeaderText = "Risk"
        Me.colRisk.Name = "colRisk"
        Me.colRisk.Width = 70
        '
        'colDatex
        '
        Me.colDatex.DataPropertyName = "Datex"
        Me.colDatex.HeaderText = "Date"
        Me.colDatex.Name = "colDatex"
        Me.colDatex.Width = 80
        '
        'colTimeOfDay
        '
        Me.colTimeOfDay.DataPropertyName = "TimeOfDay"
        Me.colTimeOfDay.HeaderText = "Time of Day"
        Me.colTimeOfDay.Name = "colTimeOfDay"
        Me.colTimeOfDay.Width = 120
        '
        'colSysDia
        '
        Me.colSysDia.DataPropertyName = "SysDia"
        Me.colSysDia.HeaderText = "Sys/Dia"
        Me.colSysDia.Name = "colSysDia"
        Me.colSysDia.Width = 70
        '
        'colPulse
        '
        Me.colPulse.DataPropertyName = "Pulse"
        Me.colPulse.HeaderText = "Pulse"
        Me.colPulse.Name = "colPulse"
        Me.colPulse.Width = 50
        '
        'colArm
        '
        Me.colArm.DataPropertyName = "Arm"
        Me.colArm.HeaderText = "Arm"
        Me.colArm.Name = "colArm"
        Me.colArm.Width = 50
        '
        'colNotes
        '
        Me.colNotes.DataPropertyName = "Notes"
        Me.colNotes.HeaderText = "Notes"
        Me.colNotes.Name = "colNotes"
        Me.colNotes.Width = 240
        '
        'Chart1
        '
        Me.Chart1.Location = New System.Drawing.Point(10, 670)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(740, 260)
        Me.Chart1.Text = "Blood Pressure Graph"
        '
        'BPJReport
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.XrTableCell1)
        Me.Controls.Add(Me.XrTableCell2)
        Me.Controls.Add(Me.XrTableCell3)
        Me.Controls.Add(Me.XrTableCell4)
        Me.Controls.Add(Me.XrTableCell5)
        Me.Controls.Add(Me.XrTableCell6)
        Me.Controls.Add(Me.XrTableCell7)
        Me.Controls.Add(Me.XrTableCell8)
        Me.Controls.Add(Me.XrTableCell9)
        Me.Controls.Add(Me.XrTableCell10)
        Me.Controls.Add(Me.XrTableCell11)
        Me.Controls.Add(Me.XrTableCell12)
        Me.Controls.Add(Me.XrTableCell13)
        Me.Controls.Add(Me.XrTableCell14)
        Me.Controls.Add(Me.XrTableCell81)
        Me.Controls.Add(Me.XrTableCell15)
        Me.Controls.Add(Me.XrTableCell16)
        Me.Controls.Add(Me.XrTableCell17)
        Me.Controls.Add(Me.XrTableCell50)
        Me.Controls.Add(Me.XrTableCell51)
        Me.Controls.Add(Me.XrTableCell52)
        Me.Controls.Add(Me.XrTableCell53)
        Me.Controls.Add(Me.XrTableCell54)
        Me.Controls.Add(Me.XrTableCell55)
        Me.Controls.Add(Me.XrTableCell56)
        Me.Controls.Add(Me.XrTableCell57)
        Me.Controls.Add(Me.XrTableCell58)
        Me.Controls.Add(Me.XrTableCell59)
        Me.Controls.Add(Me.XrTableCell60)
        Me.Controls.Add(Me.XrTableCell61)
        Me.Controls.Add(Me.XrTableCell18)
        Me.Controls.Add(Me.XrTableCell19)
        Me.Controls.Add(Me.XrTableCell20)
        Me.Controls.Add(Me.XrTableCell21)
        Me.Controls.Add(Me.XrTableCell22)
        Me.Controls.Add(Me.XrTableCell23)
        Me.Controls.Add(Me.XrTableCell24)
        Me.Controls.Add(Me.XrTableCell25)
        Me.Controls.Add(Me.XrTableCell26)
        Me.Controls.Add(Me.XrTableCell27)
        Me.Controls.Add(Me.XrTableCell28)
        Me.Controls.Add(Me.XrTableCell29)
        Me.Controls.Add(Me.XrTableCell30)
        Me.Controls.Add(Me.XrTableCell31)
        Me.Controls.Add(Me.XrTableCell32)
        Me.Controls.Add(Me.XrTableCell33)
        Me.Controls.Add(Me.XrTableCell34)
        Me.Controls.Add(Me.XrTableCell35)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.XrTableCell36)
        Me.Controls.Add(Me.XrTableCell37)
        Me.Controls.Add(Me.XrTableCell38)
        Me.Controls.Add(Me.XrTableCell39)
        Me.Controls.Add(Me.XrTableCell40)
        Me.Controls.Add(Me.XrMaxSys)
        Me.Controls.Add(Me.XrMaxDia)
        Me.Controls.Add(Me.XrMaxHR)
        Me.Controls.Add(Me.XrMaxMap)
        Me.Controls.Add(Me.XrTableCell41)
        Me.Controls.Add(Me.XrMinSys)
        Me.Controls.Add(Me.XrMinDia)
        Me.Controls.Add(Me.XrMinHR)
        Me.Controls.Add(Me.XrMinMap)
        Me.Controls.Add(Me.XrTableCell42)
        Me.Controls.Add(Me.XrAvgSys)
        Me.Controls.Add(Me.XrAvgDia)
        Me.Controls.Add(Me.XrAvgHR)
        Me.Controls.Add(Me.XrAvgMap)
        Me.Controls.Add(Me.lblStatus2)
        Me.Controls.Add(Me.ReadingsGrid)
        Me.Controls.Add(Me.Chart1)
        Me.Size = New System.Drawing.Size(770, 940)
        Me.Text = "Blood Pressure Report"
        CType(Me.BPStudyAvgsBindingSrc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPSpecificAvgsBindingSrc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPReadingsBindingSrc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadingsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BPStudyAvgsBindingSrc As System.Windows.Forms.BindingSource
    Friend WithEvents BPSpecificAvgsBindingSrc As System.Windows.Forms.BindingSource
    Friend WithEvents BPReadingsBindingSrc As System.Windows.Forms.BindingSource
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell6 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell8 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell11 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell12 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell13 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell14 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell81 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell15 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell16 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell17 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell50 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell51 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell52 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell53 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell54 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell55 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell56 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell57 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell58 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell59 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell60 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell61 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell18 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell19 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell20 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell21 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell22 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell23 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell24 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell25 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell26 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell27 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell28 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell29 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell30 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell31 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell32 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell33 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell34 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell35 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblStatus As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell36 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell37 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell38 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell39 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell40 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrMaxSys As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrMaxDia As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrMaxHR As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrMaxMap As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell41 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrMinSys As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrMinDia As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrMinHR As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrMinMap As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell42 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrAvgSys As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrAvgDia As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrAvgHR As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrAvgMap As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lblStatus2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReadingsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colRisk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDatex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTimeOfDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSysDia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPulse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colArm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
End Class
