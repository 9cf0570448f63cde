<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPJMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BPJMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateNewUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreviewPrintBPReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveBPReadings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditSelectedBPMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSelectedBPReadingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.UsersProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CountryRegionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnterBPReadingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DonateToSupportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.UserManualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbNewUser = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSetReminder = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExpandBPReadings = New System.Windows.Forms.ToolStripButton()
        Me.tslChangeUser = New System.Windows.Forms.ToolStripLabel()
        Me.tslUserName = New System.Windows.Forms.ToolStripLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tslDescription = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBPStatus = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.lblNintyPulse = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.lblThirtyPulse = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.lblSevenDays = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.lblThirtyDays = New System.Windows.Forms.Label()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.lblNintyDays = New System.Windows.Forms.Label()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.lblSevenPulse = New System.Windows.Forms.Label()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.lblLowStressPulse = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.lblMediumStressPulse = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.lblHighStressPulse = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.lblRightArmPulse = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.lblLeftArmPulse = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblLeftArm = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lblRightArm = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.lblHighStress = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.lblMediumStress = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.lblLowStess = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblHighBP = New System.Windows.Forms.Label()
        Me.LinkTargets = New System.Windows.Forms.LinkLabel()
        Me.lblPhysicianPhone = New System.Windows.Forms.Label()
        Me.lblTargetHR = New System.Windows.Forms.Label()
        Me.lblTargetBP = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lblEveningsPulse = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblAfternoonsPulse = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblMoningsPulse = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblAllReadings = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblAllMornings = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblAllAfternoons = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblAllEvenings = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblAllPulse = New System.Windows.Forms.Label()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.TimerRefreshTOD = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDlg = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel30.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(733, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateNewUserToolStripMenuItem, Me.ToolStripMenuItem1, Me.PreviewPrintBPReportToolStripMenuItem, Me.ToolStripMenuItem4, Me.SaveBPReadings, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'CreateNewUserToolStripMenuItem
        '
        Me.CreateNewUserToolStripMenuItem.Name = "CreateNewUserToolStripMenuItem"
        Me.CreateNewUserToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.CreateNewUserToolStripMenuItem.Text = "Create New User"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(242, 6)
        '
        'PreviewPrintBPReportToolStripMenuItem
        '
        Me.PreviewPrintBPReportToolStripMenuItem.Name = "PreviewPrintBPReportToolStripMenuItem"
        Me.PreviewPrintBPReportToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.PreviewPrintBPReportToolStripMenuItem.Text = "Preview/Print BP Report"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(242, 6)
        '
        'SaveBPReadings
        '
        Me.SaveBPReadings.Name = "SaveBPReadings"
        Me.SaveBPReadings.Size = New System.Drawing.Size(245, 22)
        Me.SaveBPReadings.Text = "Save BP Readings into CSV File..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(242, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditSelectedBPMenuItem, Me.DeleteSelectedBPReadingMenuItem, Me.ToolStripMenuItem5, Me.UsersProfileToolStripMenuItem, Me.CountryRegionToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'EditSelectedBPMenuItem
        '
        Me.EditSelectedBPMenuItem.Name = "EditSelectedBPMenuItem"
        Me.EditSelectedBPMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.EditSelectedBPMenuItem.Text = "Edit BP Reading..."
        Me.EditSelectedBPMenuItem.Visible = False
        '
        'DeleteSelectedBPReadingMenuItem
        '
        Me.DeleteSelectedBPReadingMenuItem.Name = "DeleteSelectedBPReadingMenuItem"
        Me.DeleteSelectedBPReadingMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.DeleteSelectedBPReadingMenuItem.Text = "Delete BP Reading..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(182, 6)
        '
        'UsersProfileToolStripMenuItem
        '
        Me.UsersProfileToolStripMenuItem.Name = "UsersProfileToolStripMenuItem"
        Me.UsersProfileToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.UsersProfileToolStripMenuItem.Text = "Users"
        '
        'CountryRegionToolStripMenuItem
        '
        Me.CountryRegionToolStripMenuItem.Name = "CountryRegionToolStripMenuItem"
        Me.CountryRegionToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.CountryRegionToolStripMenuItem.Text = "Country/Region"
        Me.CountryRegionToolStripMenuItem.Visible = False
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GraphMenuItem, Me.ToolStripMenuItem7, Me.EnterBPReadingToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'GraphMenuItem
        '
        Me.GraphMenuItem.Name = "GraphMenuItem"
        Me.GraphMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.GraphMenuItem.Text = "Graph..."
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(165, 6)
        '
        'EnterBPReadingToolStripMenuItem
        '
        Me.EnterBPReadingToolStripMenuItem.Name = "EnterBPReadingToolStripMenuItem"
        Me.EnterBPReadingToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.EnterBPReadingToolStripMenuItem.Text = "Enter BP Reading"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.ToolStripMenuItem2, Me.DonateToSupportMenuItem, Me.ToolStripMenuItem6, Me.UserManualMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(182, 6)
        '
        'DonateToSupportMenuItem
        '
        Me.DonateToSupportMenuItem.Name = "DonateToSupportMenuItem"
        Me.DonateToSupportMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.DonateToSupportMenuItem.Text = "Donate to support..."
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(182, 6)
        '
        'UserManualMenuItem
        '
        Me.UserManualMenuItem.Name = "UserManualMenuItem"
        Me.UserManualMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.UserManualMenuItem.Text = "Quick Reference..."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewUser, Me.ToolStripSeparator1, Me.tsbSetReminder, Me.ToolStripSeparator2, Me.tsbExpandBPReadings, Me.tslChangeUser, Me.tslUserName})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(733, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNewUser
        '
        Me.tsbNewUser.Image = Global.BPTracker.My.Resources.Resources.Users
        Me.tsbNewUser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewUser.Name = "tsbNewUser"
        Me.tsbNewUser.Size = New System.Drawing.Size(109, 22)
        Me.tsbNewUser.Text = "Create New User"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSetReminder
        '
        Me.tsbSetReminder.Image = Global.BPTracker.My.Resources.Resources.history_b_48_h
        Me.tsbSetReminder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSetReminder.Name = "tsbSetReminder"
        Me.tsbSetReminder.Size = New System.Drawing.Size(103, 22)
        Me.tsbSetReminder.Text = "Set Reminder..."
        Me.tsbSetReminder.ToolTipText = "Set Reminder..."
        Me.tsbSetReminder.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator2.Visible = False
        '
        'tsbExpandBPReadings
        '
        Me.tsbExpandBPReadings.Image = Global.BPTracker.My.Resources.Resources.Toggle_expand_alt_green
        Me.tsbExpandBPReadings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExpandBPReadings.Name = "tsbExpandBPReadings"
        Me.tsbExpandBPReadings.Size = New System.Drawing.Size(184, 22)
        Me.tsbExpandBPReadings.Text = "Expand Blood Pressure Readings"
        '
        'tslChangeUser
        '
        Me.tslChangeUser.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslChangeUser.IsLink = True
        Me.tslChangeUser.Name = "tslChangeUser"
        Me.tslChangeUser.Size = New System.Drawing.Size(69, 22)
        Me.tslChangeUser.Text = "Change User"
        '
        'tslUserName
        '
        Me.tslUserName.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslUserName.Name = "tslUserName"
        Me.tslUserName.Size = New System.Drawing.Size(92, 22)
        Me.tslUserName.Text = "Welcome Back!"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.AliceBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslDescription})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 724)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(733, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tslDescription
        '
        Me.tslDescription.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslDescription.ForeColor = System.Drawing.SystemColors.Desktop
        Me.tslDescription.Name = "tslDescription"
        Me.tslDescription.Size = New System.Drawing.Size(503, 17)
        Me.tslDescription.Text = "BP averages are currently displayed on left. Select a month to track BP readings" & _
    "."
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackgroundImage = Global.BPTracker.My.Resources.Resources.Blue_Gradient3
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupControl4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupControl3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(733, 675)
        Me.SplitContainer1.SplitterDistance = 205
        Me.SplitContainer1.TabIndex = 3
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.Appearance.Options.UseFont = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.GroupControl4.Controls.Add(Me.Label1)
        Me.GroupControl4.Controls.Add(Me.lblBPStatus)
        Me.GroupControl4.Controls.Add(Me.Label39)
        Me.GroupControl4.Controls.Add(Me.Label41)
        Me.GroupControl4.Controls.Add(Me.Panel23)
        Me.GroupControl4.Controls.Add(Me.Panel25)
        Me.GroupControl4.Controls.Add(Me.Label34)
        Me.GroupControl4.Controls.Add(Me.Label38)
        Me.GroupControl4.Controls.Add(Me.Label42)
        Me.GroupControl4.Controls.Add(Me.Panel26)
        Me.GroupControl4.Controls.Add(Me.Panel27)
        Me.GroupControl4.Controls.Add(Me.Panel28)
        Me.GroupControl4.Controls.Add(Me.Panel30)
        Me.GroupControl4.Location = New System.Drawing.Point(12, 17)
        Me.GroupControl4.LookAndFeel.SkinName = "Money Twins"
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(291, 145)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "Blood Pressure Study Averages"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(168, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Sys/Dia"
        '
        'lblBPStatus
        '
        Me.lblBPStatus.AutoSize = True
        Me.lblBPStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBPStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBPStatus.Location = New System.Drawing.Point(159, 118)
        Me.lblBPStatus.Name = "lblBPStatus"
        Me.lblBPStatus.Size = New System.Drawing.Size(54, 15)
        Me.lblBPStatus.TabIndex = 24
        Me.lblBPStatus.Text = "Normal"
        Me.lblBPStatus.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label39.Location = New System.Drawing.Point(14, 96)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(142, 15)
        Me.Label39.TabIndex = 23
        Me.Label39.Text = "Last 90 days of readings:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label41.Location = New System.Drawing.Point(16, 72)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(142, 15)
        Me.Label41.TabIndex = 22
        Me.Label41.Text = "Last 30 days of readings:"
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.White
        Me.Panel23.Controls.Add(Me.lblNintyPulse)
        Me.Panel23.Controls.Add(Me.Panel24)
        Me.Panel23.Location = New System.Drawing.Point(222, 93)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(52, 21)
        Me.Panel23.TabIndex = 20
        '
        'lblNintyPulse
        '
        Me.lblNintyPulse.AutoSize = True
        Me.lblNintyPulse.BackColor = System.Drawing.Color.White
        Me.lblNintyPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNintyPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNintyPulse.Location = New System.Drawing.Point(16, 5)
        Me.lblNintyPulse.Name = "lblNintyPulse"
        Me.lblNintyPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblNintyPulse.TabIndex = 22
        Me.lblNintyPulse.Text = "??"
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.White
        Me.Panel24.Location = New System.Drawing.Point(0, 21)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(52, 23)
        Me.Panel24.TabIndex = 21
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.White
        Me.Panel25.Controls.Add(Me.lblThirtyPulse)
        Me.Panel25.Location = New System.Drawing.Point(222, 69)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(52, 21)
        Me.Panel25.TabIndex = 19
        '
        'lblThirtyPulse
        '
        Me.lblThirtyPulse.AutoSize = True
        Me.lblThirtyPulse.BackColor = System.Drawing.Color.White
        Me.lblThirtyPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThirtyPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblThirtyPulse.Location = New System.Drawing.Point(16, 5)
        Me.lblThirtyPulse.Name = "lblThirtyPulse"
        Me.lblThirtyPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblThirtyPulse.TabIndex = 11
        Me.lblThirtyPulse.Text = "??"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label34.Location = New System.Drawing.Point(233, 26)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 15)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "Pulse"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label38.Location = New System.Drawing.Point(82, 118)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(73, 15)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "BP Status:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label42.Location = New System.Drawing.Point(21, 49)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(135, 15)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Last 7 days of readings:"
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.White
        Me.Panel26.Controls.Add(Me.lblSevenDays)
        Me.Panel26.Controls.Add(Me.Label43)
        Me.Panel26.Location = New System.Drawing.Point(162, 45)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(57, 21)
        Me.Panel26.TabIndex = 13
        '
        'lblSevenDays
        '
        Me.lblSevenDays.AutoSize = True
        Me.lblSevenDays.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSevenDays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSevenDays.Location = New System.Drawing.Point(4, 6)
        Me.lblSevenDays.Name = "lblSevenDays"
        Me.lblSevenDays.Size = New System.Drawing.Size(21, 14)
        Me.lblSevenDays.TabIndex = 10
        Me.lblSevenDays.Text = "??"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Green
        Me.Label43.Location = New System.Drawing.Point(6, 7)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(21, 13)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "??"
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.White
        Me.Panel27.Controls.Add(Me.lblThirtyDays)
        Me.Panel27.Location = New System.Drawing.Point(162, 69)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(57, 21)
        Me.Panel27.TabIndex = 14
        '
        'lblThirtyDays
        '
        Me.lblThirtyDays.AutoSize = True
        Me.lblThirtyDays.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThirtyDays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblThirtyDays.Location = New System.Drawing.Point(4, 5)
        Me.lblThirtyDays.Name = "lblThirtyDays"
        Me.lblThirtyDays.Size = New System.Drawing.Size(21, 14)
        Me.lblThirtyDays.TabIndex = 10
        Me.lblThirtyDays.Text = "??"
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.White
        Me.Panel28.Controls.Add(Me.lblNintyDays)
        Me.Panel28.Location = New System.Drawing.Point(162, 93)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(57, 21)
        Me.Panel28.TabIndex = 16
        '
        'lblNintyDays
        '
        Me.lblNintyDays.AutoSize = True
        Me.lblNintyDays.BackColor = System.Drawing.Color.White
        Me.lblNintyDays.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNintyDays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNintyDays.Location = New System.Drawing.Point(4, 5)
        Me.lblNintyDays.Name = "lblNintyDays"
        Me.lblNintyDays.Size = New System.Drawing.Size(21, 14)
        Me.lblNintyDays.TabIndex = 11
        Me.lblNintyDays.Text = "??"
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.White
        Me.Panel30.Controls.Add(Me.lblSevenPulse)
        Me.Panel30.Location = New System.Drawing.Point(222, 45)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(52, 21)
        Me.Panel30.TabIndex = 18
        '
        'lblSevenPulse
        '
        Me.lblSevenPulse.AutoSize = True
        Me.lblSevenPulse.BackColor = System.Drawing.Color.White
        Me.lblSevenPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSevenPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSevenPulse.Location = New System.Drawing.Point(16, 6)
        Me.lblSevenPulse.Name = "lblSevenPulse"
        Me.lblSevenPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblSevenPulse.TabIndex = 10
        Me.lblSevenPulse.Text = "??"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.GroupControl3.Controls.Add(Me.Label40)
        Me.GroupControl3.Controls.Add(Me.Panel20)
        Me.GroupControl3.Controls.Add(Me.Panel19)
        Me.GroupControl3.Controls.Add(Me.Panel18)
        Me.GroupControl3.Controls.Add(Me.Panel17)
        Me.GroupControl3.Controls.Add(Me.Panel11)
        Me.GroupControl3.Controls.Add(Me.Label21)
        Me.GroupControl3.Controls.Add(Me.Label15)
        Me.GroupControl3.Controls.Add(Me.Label16)
        Me.GroupControl3.Controls.Add(Me.Label17)
        Me.GroupControl3.Controls.Add(Me.Label18)
        Me.GroupControl3.Controls.Add(Me.Label19)
        Me.GroupControl3.Controls.Add(Me.Panel12)
        Me.GroupControl3.Controls.Add(Me.Panel13)
        Me.GroupControl3.Controls.Add(Me.Panel14)
        Me.GroupControl3.Controls.Add(Me.Panel15)
        Me.GroupControl3.Controls.Add(Me.Panel16)
        Me.GroupControl3.Location = New System.Drawing.Point(12, 333)
        Me.GroupControl3.LookAndFeel.SkinName = "Money Twins"
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(291, 171)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "Blood Pressure Specific Averages"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label40.Location = New System.Drawing.Point(168, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 15)
        Me.Label40.TabIndex = 30
        Me.Label40.Text = "Sys/Dia"
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.White
        Me.Panel20.Controls.Add(Me.lblLowStressPulse)
        Me.Panel20.Location = New System.Drawing.Point(222, 136)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(52, 21)
        Me.Panel20.TabIndex = 29
        '
        'lblLowStressPulse
        '
        Me.lblLowStressPulse.AutoSize = True
        Me.lblLowStressPulse.BackColor = System.Drawing.Color.White
        Me.lblLowStressPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowStressPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLowStressPulse.Location = New System.Drawing.Point(16, 5)
        Me.lblLowStressPulse.Name = "lblLowStressPulse"
        Me.lblLowStressPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblLowStressPulse.TabIndex = 11
        Me.lblLowStressPulse.Text = "??"
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.White
        Me.Panel19.Controls.Add(Me.lblMediumStressPulse)
        Me.Panel19.Location = New System.Drawing.Point(222, 113)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(52, 21)
        Me.Panel19.TabIndex = 28
        '
        'lblMediumStressPulse
        '
        Me.lblMediumStressPulse.AutoSize = True
        Me.lblMediumStressPulse.BackColor = System.Drawing.Color.White
        Me.lblMediumStressPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMediumStressPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMediumStressPulse.Location = New System.Drawing.Point(16, 5)
        Me.lblMediumStressPulse.Name = "lblMediumStressPulse"
        Me.lblMediumStressPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblMediumStressPulse.TabIndex = 11
        Me.lblMediumStressPulse.Text = "??"
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.White
        Me.Panel18.Controls.Add(Me.lblHighStressPulse)
        Me.Panel18.Location = New System.Drawing.Point(222, 89)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(52, 21)
        Me.Panel18.TabIndex = 27
        '
        'lblHighStressPulse
        '
        Me.lblHighStressPulse.AutoSize = True
        Me.lblHighStressPulse.BackColor = System.Drawing.Color.White
        Me.lblHighStressPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighStressPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHighStressPulse.Location = New System.Drawing.Point(16, 5)
        Me.lblHighStressPulse.Name = "lblHighStressPulse"
        Me.lblHighStressPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblHighStressPulse.TabIndex = 11
        Me.lblHighStressPulse.Text = "??"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.White
        Me.Panel17.Controls.Add(Me.lblRightArmPulse)
        Me.Panel17.Location = New System.Drawing.Point(222, 65)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(52, 21)
        Me.Panel17.TabIndex = 26
        '
        'lblRightArmPulse
        '
        Me.lblRightArmPulse.AutoSize = True
        Me.lblRightArmPulse.BackColor = System.Drawing.Color.White
        Me.lblRightArmPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightArmPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRightArmPulse.Location = New System.Drawing.Point(16, 5)
        Me.lblRightArmPulse.Name = "lblRightArmPulse"
        Me.lblRightArmPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblRightArmPulse.TabIndex = 11
        Me.lblRightArmPulse.Text = "??"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.lblLeftArmPulse)
        Me.Panel11.Location = New System.Drawing.Point(222, 40)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(52, 21)
        Me.Panel11.TabIndex = 20
        '
        'lblLeftArmPulse
        '
        Me.lblLeftArmPulse.AutoSize = True
        Me.lblLeftArmPulse.BackColor = System.Drawing.Color.White
        Me.lblLeftArmPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftArmPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeftArmPulse.Location = New System.Drawing.Point(16, 5)
        Me.lblLeftArmPulse.Name = "lblLeftArmPulse"
        Me.lblLeftArmPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblLeftArmPulse.TabIndex = 11
        Me.lblLeftArmPulse.Text = "??"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label21.Location = New System.Drawing.Point(233, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 15)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "Pulse"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label15.Location = New System.Drawing.Point(30, 137)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(137, 15)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "All Low Stress readings:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label16.Location = New System.Drawing.Point(7, 113)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(160, 15)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "All Medium Stress readings:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label17.Location = New System.Drawing.Point(27, 92)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(140, 15)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "All High Stress readings:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label18.Location = New System.Drawing.Point(35, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(132, 15)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "All Right-arm readings:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label19.Location = New System.Drawing.Point(41, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "All Left-arm readings:"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.White
        Me.Panel12.Controls.Add(Me.lblLeftArm)
        Me.Panel12.Location = New System.Drawing.Point(167, 40)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(52, 21)
        Me.Panel12.TabIndex = 21
        '
        'lblLeftArm
        '
        Me.lblLeftArm.AutoSize = True
        Me.lblLeftArm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftArm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeftArm.Location = New System.Drawing.Point(3, 5)
        Me.lblLeftArm.Name = "lblLeftArm"
        Me.lblLeftArm.Size = New System.Drawing.Size(21, 14)
        Me.lblLeftArm.TabIndex = 8
        Me.lblLeftArm.Text = "??"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.White
        Me.Panel13.Controls.Add(Me.lblRightArm)
        Me.Panel13.Location = New System.Drawing.Point(167, 65)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(52, 21)
        Me.Panel13.TabIndex = 22
        '
        'lblRightArm
        '
        Me.lblRightArm.AutoSize = True
        Me.lblRightArm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightArm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRightArm.Location = New System.Drawing.Point(3, 5)
        Me.lblRightArm.Name = "lblRightArm"
        Me.lblRightArm.Size = New System.Drawing.Size(21, 14)
        Me.lblRightArm.TabIndex = 9
        Me.lblRightArm.Text = "??"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.White
        Me.Panel14.Controls.Add(Me.lblHighStress)
        Me.Panel14.Location = New System.Drawing.Point(167, 89)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(52, 21)
        Me.Panel14.TabIndex = 23
        '
        'lblHighStress
        '
        Me.lblHighStress.AutoSize = True
        Me.lblHighStress.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighStress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHighStress.Location = New System.Drawing.Point(3, 5)
        Me.lblHighStress.Name = "lblHighStress"
        Me.lblHighStress.Size = New System.Drawing.Size(21, 14)
        Me.lblHighStress.TabIndex = 10
        Me.lblHighStress.Text = "??"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.White
        Me.Panel15.Controls.Add(Me.lblMediumStress)
        Me.Panel15.Location = New System.Drawing.Point(167, 113)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(52, 21)
        Me.Panel15.TabIndex = 24
        '
        'lblMediumStress
        '
        Me.lblMediumStress.AutoSize = True
        Me.lblMediumStress.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMediumStress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMediumStress.Location = New System.Drawing.Point(3, 5)
        Me.lblMediumStress.Name = "lblMediumStress"
        Me.lblMediumStress.Size = New System.Drawing.Size(21, 14)
        Me.lblMediumStress.TabIndex = 11
        Me.lblMediumStress.Text = "??"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.White
        Me.Panel16.Controls.Add(Me.lblLowStess)
        Me.Panel16.Location = New System.Drawing.Point(167, 136)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(52, 21)
        Me.Panel16.TabIndex = 25
        '
        'lblLowStess
        '
        Me.lblLowStess.AutoSize = True
        Me.lblLowStess.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowStess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLowStess.Location = New System.Drawing.Point(3, 5)
        Me.lblLowStess.Name = "lblLowStess"
        Me.lblLowStess.Size = New System.Drawing.Size(21, 14)
        Me.lblLowStess.TabIndex = 12
        Me.lblLowStess.Text = "??"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.Appearance.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.GroupControl2.Controls.Add(Me.lblHighBP)
        Me.GroupControl2.Controls.Add(Me.LinkTargets)
        Me.GroupControl2.Controls.Add(Me.lblPhysicianPhone)
        Me.GroupControl2.Controls.Add(Me.lblTargetHR)
        Me.GroupControl2.Controls.Add(Me.lblTargetBP)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Controls.Add(Me.Label8)
        Me.GroupControl2.Controls.Add(Me.Label9)
        Me.GroupControl2.Controls.Add(Me.Label10)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 510)
        Me.GroupControl2.LookAndFeel.SkinName = "Money Twins"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(291, 116)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Blood Pressure Target Data"
        '
        'lblHighBP
        '
        Me.lblHighBP.AutoSize = True
        Me.lblHighBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBP.ForeColor = System.Drawing.Color.Red
        Me.lblHighBP.Location = New System.Drawing.Point(173, 73)
        Me.lblHighBP.Name = "lblHighBP"
        Me.lblHighBP.Size = New System.Drawing.Size(21, 13)
        Me.lblHighBP.TabIndex = 7
        Me.lblHighBP.Text = "??"
        '
        'LinkTargets
        '
        Me.LinkTargets.AutoSize = True
        Me.LinkTargets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkTargets.Location = New System.Drawing.Point(222, 22)
        Me.LinkTargets.Name = "LinkTargets"
        Me.LinkTargets.Size = New System.Drawing.Size(64, 13)
        Me.LinkTargets.TabIndex = 9
        Me.LinkTargets.TabStop = True
        Me.LinkTargets.Text = "Edit Targets"
        '
        'lblPhysicianPhone
        '
        Me.lblPhysicianPhone.AutoSize = True
        Me.lblPhysicianPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhysicianPhone.Location = New System.Drawing.Point(173, 86)
        Me.lblPhysicianPhone.Name = "lblPhysicianPhone"
        Me.lblPhysicianPhone.Size = New System.Drawing.Size(21, 15)
        Me.lblPhysicianPhone.TabIndex = 8
        Me.lblPhysicianPhone.Text = "??"
        '
        'lblTargetHR
        '
        Me.lblTargetHR.AutoSize = True
        Me.lblTargetHR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTargetHR.ForeColor = System.Drawing.Color.Green
        Me.lblTargetHR.Location = New System.Drawing.Point(173, 58)
        Me.lblTargetHR.Name = "lblTargetHR"
        Me.lblTargetHR.Size = New System.Drawing.Size(21, 13)
        Me.lblTargetHR.TabIndex = 6
        Me.lblTargetHR.Text = "??"
        '
        'lblTargetBP
        '
        Me.lblTargetBP.AutoSize = True
        Me.lblTargetBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTargetBP.ForeColor = System.Drawing.Color.Green
        Me.lblTargetBP.Location = New System.Drawing.Point(173, 43)
        Me.lblTargetBP.Name = "lblTargetBP"
        Me.lblTargetBP.Size = New System.Drawing.Size(21, 13)
        Me.lblTargetBP.TabIndex = 5
        Me.lblTargetBP.Text = "??"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label7.Location = New System.Drawing.Point(16, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 15)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Physician's phone number:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label8.Location = New System.Drawing.Point(21, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(149, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Call physician if BP above:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label9.Location = New System.Drawing.Point(60, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 15)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "**Target heart rate:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label10.Location = New System.Drawing.Point(30, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(140, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "**Target blood pressure:"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.GroupControl1.Controls.Add(Me.Label35)
        Me.GroupControl1.Controls.Add(Me.Panel9)
        Me.GroupControl1.Controls.Add(Me.Panel7)
        Me.GroupControl1.Controls.Add(Me.Panel6)
        Me.GroupControl1.Controls.Add(Me.Label20)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Panel1)
        Me.GroupControl1.Controls.Add(Me.Panel2)
        Me.GroupControl1.Controls.Add(Me.Panel3)
        Me.GroupControl1.Controls.Add(Me.Panel4)
        Me.GroupControl1.Controls.Add(Me.Panel5)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 168)
        Me.GroupControl1.LookAndFeel.SkinName = "Money Twins"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(291, 159)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Blood Pressure Time of Day Averages"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label35.Location = New System.Drawing.Point(168, 24)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 15)
        Me.Label35.TabIndex = 26
        Me.Label35.Text = "Sys/Dia"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.lblEveningsPulse)
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Location = New System.Drawing.Point(222, 115)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(52, 21)
        Me.Panel9.TabIndex = 21
        '
        'lblEveningsPulse
        '
        Me.lblEveningsPulse.AutoSize = True
        Me.lblEveningsPulse.BackColor = System.Drawing.Color.White
        Me.lblEveningsPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEveningsPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEveningsPulse.Location = New System.Drawing.Point(16, 4)
        Me.lblEveningsPulse.Name = "lblEveningsPulse"
        Me.lblEveningsPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblEveningsPulse.TabIndex = 22
        Me.lblEveningsPulse.Text = "??"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 21)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(52, 23)
        Me.Panel10.TabIndex = 21
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Controls.Add(Me.lblAfternoonsPulse)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Location = New System.Drawing.Point(222, 91)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(52, 21)
        Me.Panel7.TabIndex = 20
        '
        'lblAfternoonsPulse
        '
        Me.lblAfternoonsPulse.AutoSize = True
        Me.lblAfternoonsPulse.BackColor = System.Drawing.Color.White
        Me.lblAfternoonsPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAfternoonsPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAfternoonsPulse.Location = New System.Drawing.Point(16, 4)
        Me.lblAfternoonsPulse.Name = "lblAfternoonsPulse"
        Me.lblAfternoonsPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblAfternoonsPulse.TabIndex = 22
        Me.lblAfternoonsPulse.Text = "??"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Location = New System.Drawing.Point(0, 21)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(52, 23)
        Me.Panel8.TabIndex = 21
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.lblMoningsPulse)
        Me.Panel6.Location = New System.Drawing.Point(222, 67)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(52, 21)
        Me.Panel6.TabIndex = 19
        '
        'lblMoningsPulse
        '
        Me.lblMoningsPulse.AutoSize = True
        Me.lblMoningsPulse.BackColor = System.Drawing.Color.White
        Me.lblMoningsPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoningsPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMoningsPulse.Location = New System.Drawing.Point(16, 5)
        Me.lblMoningsPulse.Name = "lblMoningsPulse"
        Me.lblMoningsPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblMoningsPulse.TabIndex = 11
        Me.lblMoningsPulse.Text = "??"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label20.Location = New System.Drawing.Point(233, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 15)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "Pulse"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label5.Location = New System.Drawing.Point(82, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "All Evenings:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label4.Location = New System.Drawing.Point(74, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "All Afternoons:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label3.Location = New System.Drawing.Point(80, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "All Mornings:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(65, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "All BP readings:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblAllReadings)
        Me.Panel1.Location = New System.Drawing.Point(162, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(57, 21)
        Me.Panel1.TabIndex = 13
        '
        'lblAllReadings
        '
        Me.lblAllReadings.AutoSize = True
        Me.lblAllReadings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllReadings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAllReadings.Location = New System.Drawing.Point(6, 5)
        Me.lblAllReadings.Name = "lblAllReadings"
        Me.lblAllReadings.Size = New System.Drawing.Size(21, 14)
        Me.lblAllReadings.TabIndex = 9
        Me.lblAllReadings.Text = "??"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.lblAllMornings)
        Me.Panel2.Location = New System.Drawing.Point(162, 67)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(57, 21)
        Me.Panel2.TabIndex = 14
        '
        'lblAllMornings
        '
        Me.lblAllMornings.AutoSize = True
        Me.lblAllMornings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllMornings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAllMornings.Location = New System.Drawing.Point(6, 5)
        Me.lblAllMornings.Name = "lblAllMornings"
        Me.lblAllMornings.Size = New System.Drawing.Size(21, 14)
        Me.lblAllMornings.TabIndex = 10
        Me.lblAllMornings.Text = "??"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.lblAllAfternoons)
        Me.Panel3.Location = New System.Drawing.Point(162, 91)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(57, 21)
        Me.Panel3.TabIndex = 16
        '
        'lblAllAfternoons
        '
        Me.lblAllAfternoons.AutoSize = True
        Me.lblAllAfternoons.BackColor = System.Drawing.Color.White
        Me.lblAllAfternoons.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllAfternoons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAllAfternoons.Location = New System.Drawing.Point(6, 5)
        Me.lblAllAfternoons.Name = "lblAllAfternoons"
        Me.lblAllAfternoons.Size = New System.Drawing.Size(21, 14)
        Me.lblAllAfternoons.TabIndex = 11
        Me.lblAllAfternoons.Text = "??"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.lblAllEvenings)
        Me.Panel4.Location = New System.Drawing.Point(162, 115)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(57, 21)
        Me.Panel4.TabIndex = 17
        '
        'lblAllEvenings
        '
        Me.lblAllEvenings.AutoSize = True
        Me.lblAllEvenings.BackColor = System.Drawing.Color.White
        Me.lblAllEvenings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllEvenings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAllEvenings.Location = New System.Drawing.Point(6, 4)
        Me.lblAllEvenings.Name = "lblAllEvenings"
        Me.lblAllEvenings.Size = New System.Drawing.Size(21, 14)
        Me.lblAllEvenings.TabIndex = 12
        Me.lblAllEvenings.Text = "??"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.lblAllPulse)
        Me.Panel5.Location = New System.Drawing.Point(222, 43)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(52, 21)
        Me.Panel5.TabIndex = 18
        '
        'lblAllPulse
        '
        Me.lblAllPulse.AutoSize = True
        Me.lblAllPulse.BackColor = System.Drawing.Color.White
        Me.lblAllPulse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllPulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAllPulse.Location = New System.Drawing.Point(16, 4)
        Me.lblAllPulse.Name = "lblAllPulse"
        Me.lblAllPulse.Size = New System.Drawing.Size(21, 14)
        Me.lblAllPulse.TabIndex = 10
        Me.lblAllPulse.Text = "??"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer2.Size = New System.Drawing.Size(524, 675)
        Me.SplitContainer2.SplitterDistance = 375
        Me.SplitContainer2.TabIndex = 0
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'TimerRefreshTOD
        '
        Me.TimerRefreshTOD.Enabled = True
        Me.TimerRefreshTOD.Interval = 60000
        '
        'SaveFileDlg
        '
        Me.SaveFileDlg.Filter = ".csv|*.csv"
        Me.SaveFileDlg.Title = "Save Blood Pressure Readings to CSV File"
        '
        'BPJMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(733, 746)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "BPJMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Blood Pressure RT (Readings and Tracking)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tsbNewUser As System.Windows.Forms.ToolStripButton
    Friend WithEvents CreateNewUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSetReminder As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExpandBPReadings As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblHighBP As System.Windows.Forms.Label
    Friend WithEvents lblTargetHR As System.Windows.Forms.Label
    Friend WithEvents lblTargetBP As System.Windows.Forms.Label
    Friend WithEvents lblPhysicianPhone As System.Windows.Forms.Label
    Friend WithEvents lblAllEvenings As System.Windows.Forms.Label
    Friend WithEvents lblAllAfternoons As System.Windows.Forms.Label
    Friend WithEvents lblAllMornings As System.Windows.Forms.Label
    Friend WithEvents lblAllReadings As System.Windows.Forms.Label
    Friend WithEvents LinkTargets As System.Windows.Forms.LinkLabel
    Friend WithEvents tslChangeUser As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslUserName As System.Windows.Forms.ToolStripLabel
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblLowStess As System.Windows.Forms.Label
    Friend WithEvents lblMediumStress As System.Windows.Forms.Label
    Friend WithEvents lblHighStress As System.Windows.Forms.Label
    Friend WithEvents lblRightArm As System.Windows.Forms.Label
    Friend WithEvents lblLeftArm As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblAllPulse As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents lblEveningsPulse As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblAfternoonsPulse As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblMoningsPulse As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents lblLeftArmPulse As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents lblLowStressPulse As System.Windows.Forms.Label
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents lblMediumStressPulse As System.Windows.Forms.Label
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents lblHighStressPulse As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents lblRightArmPulse As System.Windows.Forms.Label
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents lblNintyPulse As System.Windows.Forms.Label
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents lblThirtyPulse As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblNintyDays As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents lblThirtyDays As System.Windows.Forms.Label
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents lblSevenPulse As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblSevenDays As System.Windows.Forms.Label
    Friend WithEvents lblBPStatus As System.Windows.Forms.Label
    Friend WithEvents UsersProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveBPReadings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PreviewPrintBPReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslDescription As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TimerRefreshTOD As System.Windows.Forms.Timer
    Friend WithEvents EditSelectedBPMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSelectedBPReadingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GraphMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonateToSupportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnterBPReadingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountryRegionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
