Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.analyzeButton = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.CleanButton = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.BasicCleanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BasicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdvancedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllSAFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AggressiveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoneSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SimpleSystemCleanerPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VersionHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RestoreCheck = New System.Windows.Forms.CheckBox
        Me.AutoLayoutCheck = New System.Windows.Forms.CheckBox
        Me.priCheckBox = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.FDRAMCheckBox = New System.Windows.Forms.CheckBox
        Me.PCICheckBox = New System.Windows.Forms.CheckBox
        Me.AGPCheckBox = New System.Windows.Forms.CheckBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.SSCTabs = New System.Windows.Forms.TabControl
        Me.CurrentTabPage = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.userCleaningGroupBox = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.OptimizingTabPage = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.rcButton = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.CheckedListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.firefoxCheckBox = New System.Windows.Forms.CheckBox
        Me.AdobeFlashCheckBox = New System.Windows.Forms.CheckBox
        Me.appleCheckBox = New System.Windows.Forms.CheckBox
        Me.apacheCheckBox1 = New System.Windows.Forms.CheckBox
        Me.AVSCheckBox = New System.Windows.Forms.CheckBox
        Me.logCheckBox = New System.Windows.Forms.CheckBox
        Me.Explorer7CheckBox = New System.Windows.Forms.CheckBox
        Me.reginstallerCheckBox = New System.Windows.Forms.CheckBox
        Me.reinstbackCheckBox = New System.Windows.Forms.CheckBox
        Me.MSOCheck = New System.Windows.Forms.CheckBox
        Me.downinstCheckBox = New System.Windows.Forms.CheckBox
        Me.instshieldCheckBox = New System.Windows.Forms.CheckBox
        Me.drivercacheCheckBox = New System.Windows.Forms.CheckBox
        Me.lastgoodCheckBox = New System.Windows.Forms.CheckBox
        Me.WinTempchk = New System.Windows.Forms.CheckBox
        Me.hotfixCheckBox = New System.Windows.Forms.CheckBox
        Me.SP2CheckBox = New System.Windows.Forms.CheckBox
        Me.SoftDistCheckBox = New System.Windows.Forms.CheckBox
        Me.PrefetchCheck = New System.Windows.Forms.CheckBox
        Me.RegPackCheckBox = New System.Windows.Forms.CheckBox
        Me.offwebCheckBox = New System.Windows.Forms.CheckBox
        Me.RPCheckBox = New System.Windows.Forms.CheckBox
        Me.layoutiniCheckBox = New System.Windows.Forms.CheckBox
        Me.HibCheckBox = New System.Windows.Forms.CheckBox
        Me.xpupdatesCheckBox = New System.Windows.Forms.CheckBox
        Me.drwatsonCheckBox = New System.Windows.Forms.CheckBox
        Me.recycleCheckBox = New System.Windows.Forms.CheckBox
        Me.clipCheckBox = New System.Windows.Forms.CheckBox
        Me.recentCheckBox = New System.Windows.Forms.CheckBox
        Me.historyCheckBox = New System.Windows.Forms.CheckBox
        Me.cookiesCheckBox = New System.Windows.Forms.CheckBox
        Me.tempintCheckBox = New System.Windows.Forms.CheckBox
        Me.UserTempchk = New System.Windows.Forms.CheckBox
        Me.javaCheckBox = New System.Windows.Forms.CheckBox
        Me.userjavaCheckBox = New System.Windows.Forms.CheckBox
        Me.userTextBox = New System.Windows.Forms.TextBox
        Me.cplcheckBox = New System.Windows.Forms.CheckBox
        Me.muicacheCheckBox = New System.Windows.Forms.CheckBox
        Me.AXCheckBox = New System.Windows.Forms.CheckBox
        Me.regfilextCheckBox = New System.Windows.Forms.CheckBox
        Me.regreinstCheckBox = New System.Windows.Forms.CheckBox
        Me.shareddllsCheckBox = New System.Windows.Forms.CheckBox
        Me.instsrcCheckBox = New System.Windows.Forms.CheckBox
        Me.apppathCheckBox = New System.Windows.Forms.CheckBox
        Me.arpcacheCheckBox = New System.Windows.Forms.CheckBox
        Me.servicesCheckBox = New System.Windows.Forms.CheckBox
        Me.uninstCheckBox = New System.Windows.Forms.CheckBox
        Me.helpCheckBox = New System.Windows.Forms.CheckBox
        Me.instfoldCheckBox = New System.Windows.Forms.CheckBox
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SSCTabs.SuspendLayout()
        Me.CurrentTabPage.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.userCleaningGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.OptimizingTabPage.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        'analyzeButton
        Me.analyzeButton.AccessibleDescription = Nothing
        Me.analyzeButton.AccessibleName = Nothing
        resources.ApplyResources(Me.analyzeButton, "analyzeButton")
        Me.analyzeButton.BackgroundImage = Nothing
        Me.analyzeButton.Name = "analyzeButton"
        Me.ToolTip1.SetToolTip(Me.analyzeButton, resources.GetString("analyzeButton.ToolTip"))
        Me.analyzeButton.UseVisualStyleBackColor = True
        'Label2
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = Nothing
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        'CleanButton
        Me.CleanButton.AccessibleDescription = Nothing
        Me.CleanButton.AccessibleName = Nothing
        resources.ApplyResources(Me.CleanButton, "CleanButton")
        Me.CleanButton.BackgroundImage = Nothing
        Me.CleanButton.Font = Nothing
        Me.CleanButton.ForeColor = System.Drawing.Color.Red
        Me.CleanButton.Name = "CleanButton"
        Me.ToolTip1.SetToolTip(Me.CleanButton, resources.GetString("CleanButton.ToolTip"))
        Me.CleanButton.UseVisualStyleBackColor = True
        'ProgressBar1
        Me.ProgressBar1.AccessibleDescription = Nothing
        Me.ProgressBar1.AccessibleName = Nothing
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.BackgroundImage = Nothing
        Me.ProgressBar1.Font = Nothing
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ToolTip1.SetToolTip(Me.ProgressBar1, resources.GetString("ProgressBar1.ToolTip"))
        'MenuStrip1
        Me.MenuStrip1.AccessibleDescription = Nothing
        Me.MenuStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.BackgroundImage = Nothing
        Me.MenuStrip1.Font = Nothing
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BasicCleanToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolTip1.SetToolTip(Me.MenuStrip1, resources.GetString("MenuStrip1.ToolTip"))
        'BasicCleanToolStripMenuItem
        Me.BasicCleanToolStripMenuItem.AccessibleDescription = Nothing
        Me.BasicCleanToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.BasicCleanToolStripMenuItem, "BasicCleanToolStripMenuItem")
        Me.BasicCleanToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.BasicCleanToolStripMenuItem.BackgroundImage = Nothing
        Me.BasicCleanToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BasicToolStripMenuItem, Me.AdvancedToolStripMenuItem, Me.AllSAFEToolStripMenuItem, Me.AggressiveToolStripMenuItem, Me.NoneSelectedToolStripMenuItem})
        Me.BasicCleanToolStripMenuItem.Name = "BasicCleanToolStripMenuItem"
        Me.BasicCleanToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'BasicToolStripMenuItem
        Me.BasicToolStripMenuItem.AccessibleDescription = Nothing
        Me.BasicToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.BasicToolStripMenuItem, "BasicToolStripMenuItem")
        Me.BasicToolStripMenuItem.BackgroundImage = Nothing
        Me.BasicToolStripMenuItem.ForeColor = System.Drawing.Color.Green
        Me.BasicToolStripMenuItem.Name = "BasicToolStripMenuItem"
        Me.BasicToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'AdvancedToolStripMenuItem
        Me.AdvancedToolStripMenuItem.AccessibleDescription = Nothing
        Me.AdvancedToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.AdvancedToolStripMenuItem, "AdvancedToolStripMenuItem")
        Me.AdvancedToolStripMenuItem.BackgroundImage = Nothing
        Me.AdvancedToolStripMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.AdvancedToolStripMenuItem.Name = "AdvancedToolStripMenuItem"
        Me.AdvancedToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'AllSAFEToolStripMenuItem
        Me.AllSAFEToolStripMenuItem.AccessibleDescription = Nothing
        Me.AllSAFEToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.AllSAFEToolStripMenuItem, "AllSAFEToolStripMenuItem")
        Me.AllSAFEToolStripMenuItem.BackgroundImage = Nothing
        Me.AllSAFEToolStripMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.AllSAFEToolStripMenuItem.Name = "AllSAFEToolStripMenuItem"
        Me.AllSAFEToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'AggressiveToolStripMenuItem
        Me.AggressiveToolStripMenuItem.AccessibleDescription = Nothing
        Me.AggressiveToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.AggressiveToolStripMenuItem, "AggressiveToolStripMenuItem")
        Me.AggressiveToolStripMenuItem.BackgroundImage = Nothing
        Me.AggressiveToolStripMenuItem.ForeColor = System.Drawing.Color.Red
        Me.AggressiveToolStripMenuItem.Name = "AggressiveToolStripMenuItem"
        Me.AggressiveToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'NoneSelectedToolStripMenuItem
        Me.NoneSelectedToolStripMenuItem.AccessibleDescription = Nothing
        Me.NoneSelectedToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.NoneSelectedToolStripMenuItem, "NoneSelectedToolStripMenuItem")
        Me.NoneSelectedToolStripMenuItem.BackgroundImage = Nothing
        Me.NoneSelectedToolStripMenuItem.Name = "NoneSelectedToolStripMenuItem"
        Me.NoneSelectedToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'InfoToolStripMenuItem
        Me.InfoToolStripMenuItem.AccessibleDescription = Nothing
        Me.InfoToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.InfoToolStripMenuItem, "InfoToolStripMenuItem")
        Me.InfoToolStripMenuItem.BackgroundImage = Nothing
        Me.InfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimpleSystemCleanerPageToolStripMenuItem, Me.VersionHistoryToolStripMenuItem, Me.LogToolStripMenuItem})
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'SimpleSystemCleanerPageToolStripMenuItem
        Me.SimpleSystemCleanerPageToolStripMenuItem.AccessibleDescription = Nothing
        Me.SimpleSystemCleanerPageToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.SimpleSystemCleanerPageToolStripMenuItem, "SimpleSystemCleanerPageToolStripMenuItem")
        Me.SimpleSystemCleanerPageToolStripMenuItem.BackgroundImage = Nothing
        Me.SimpleSystemCleanerPageToolStripMenuItem.Name = "SimpleSystemCleanerPageToolStripMenuItem"
        Me.SimpleSystemCleanerPageToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'VersionHistoryToolStripMenuItem
        Me.VersionHistoryToolStripMenuItem.AccessibleDescription = Nothing
        Me.VersionHistoryToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.VersionHistoryToolStripMenuItem, "VersionHistoryToolStripMenuItem")
        Me.VersionHistoryToolStripMenuItem.BackgroundImage = Nothing
        Me.VersionHistoryToolStripMenuItem.Name = "VersionHistoryToolStripMenuItem"
        Me.VersionHistoryToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'LogToolStripMenuItem
        Me.LogToolStripMenuItem.AccessibleDescription = Nothing
        Me.LogToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.LogToolStripMenuItem, "LogToolStripMenuItem")
        Me.LogToolStripMenuItem.BackgroundImage = Nothing
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        Me.LogToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        'ToolTip1
        Me.ToolTip1.AutoPopDelay = 8000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "SimpleSystemCleaner"
        'RestoreCheck
        Me.RestoreCheck.AccessibleDescription = Nothing
        Me.RestoreCheck.AccessibleName = Nothing
        resources.ApplyResources(Me.RestoreCheck, "RestoreCheck")
        Me.RestoreCheck.BackgroundImage = Nothing
        Me.RestoreCheck.Font = Nothing
        Me.RestoreCheck.Name = "RestoreCheck"
        Me.ToolTip1.SetToolTip(Me.RestoreCheck, resources.GetString("RestoreCheck.ToolTip"))
        Me.RestoreCheck.UseVisualStyleBackColor = True
        'AutoLayoutCheck
        Me.AutoLayoutCheck.AccessibleDescription = Nothing
        Me.AutoLayoutCheck.AccessibleName = Nothing
        resources.ApplyResources(Me.AutoLayoutCheck, "AutoLayoutCheck")
        Me.AutoLayoutCheck.BackgroundImage = Nothing
        Me.AutoLayoutCheck.Font = Nothing
        Me.AutoLayoutCheck.Name = "AutoLayoutCheck"
        Me.ToolTip1.SetToolTip(Me.AutoLayoutCheck, resources.GetString("AutoLayoutCheck.ToolTip"))
        Me.AutoLayoutCheck.UseVisualStyleBackColor = True
        'priCheckBox
        Me.priCheckBox.AccessibleDescription = Nothing
        Me.priCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.priCheckBox, "priCheckBox")
        Me.priCheckBox.BackgroundImage = Nothing
        Me.priCheckBox.Font = Nothing
        Me.priCheckBox.Name = "priCheckBox"
        Me.ToolTip1.SetToolTip(Me.priCheckBox, resources.GetString("priCheckBox.ToolTip"))
        Me.priCheckBox.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.AccessibleDescription = Nothing
        Me.GroupBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackgroundImage = Nothing
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.firefoxCheckBox)
        Me.GroupBox5.Controls.Add(Me.AdobeFlashCheckBox)
        Me.GroupBox5.Controls.Add(Me.appleCheckBox)
        Me.GroupBox5.Controls.Add(Me.apacheCheckBox1)
        Me.GroupBox5.Controls.Add(Me.AVSCheckBox)
        Me.GroupBox5.Font = Nothing
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox5, resources.GetString("GroupBox5.ToolTip"))
        'FDRAMCheckBox
        Me.FDRAMCheckBox.AccessibleDescription = Nothing
        Me.FDRAMCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.FDRAMCheckBox, "FDRAMCheckBox")
        Me.FDRAMCheckBox.BackgroundImage = Nothing
        Me.FDRAMCheckBox.Font = Nothing
        Me.FDRAMCheckBox.Name = "FDRAMCheckBox"
        Me.ToolTip1.SetToolTip(Me.FDRAMCheckBox, resources.GetString("FDRAMCheckBox.ToolTip"))
        Me.FDRAMCheckBox.UseVisualStyleBackColor = True
        'PCICheckBox
        Me.PCICheckBox.AccessibleDescription = Nothing
        Me.PCICheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.PCICheckBox, "PCICheckBox")
        Me.PCICheckBox.BackgroundImage = Nothing
        Me.PCICheckBox.Font = Nothing
        Me.PCICheckBox.Name = "PCICheckBox"
        Me.ToolTip1.SetToolTip(Me.PCICheckBox, resources.GetString("PCICheckBox.ToolTip"))
        Me.PCICheckBox.UseVisualStyleBackColor = True
        'AGPCheckBox
        Me.AGPCheckBox.AccessibleDescription = Nothing
        Me.AGPCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.AGPCheckBox, "AGPCheckBox")
        Me.AGPCheckBox.BackgroundImage = Nothing
        Me.AGPCheckBox.Font = Nothing
        Me.AGPCheckBox.Name = "AGPCheckBox"
        Me.ToolTip1.SetToolTip(Me.AGPCheckBox, resources.GetString("AGPCheckBox.ToolTip"))
        Me.AGPCheckBox.UseVisualStyleBackColor = True
        'Button11
        Me.Button11.AccessibleDescription = Nothing
        Me.Button11.AccessibleName = Nothing
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.BackgroundImage = Nothing
        Me.Button11.Font = Nothing
        Me.Button11.Name = "Button11"
        Me.ToolTip1.SetToolTip(Me.Button11, resources.GetString("Button11.ToolTip"))
        Me.Button11.UseVisualStyleBackColor = True
        'Button5
        Me.Button5.AccessibleDescription = Nothing
        Me.Button5.AccessibleName = Nothing
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.BackgroundImage = Nothing
        Me.Button5.Font = Nothing
        Me.Button5.Name = "Button5"
        Me.ToolTip1.SetToolTip(Me.Button5, resources.GetString("Button5.ToolTip"))
        Me.Button5.UseVisualStyleBackColor = True
        'Button9
        Me.Button9.AccessibleDescription = Nothing
        Me.Button9.AccessibleName = Nothing
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.BackgroundImage = Nothing
        Me.Button9.Font = Nothing
        Me.Button9.Name = "Button9"
        Me.ToolTip1.SetToolTip(Me.Button9, resources.GetString("Button9.ToolTip"))
        Me.Button9.UseVisualStyleBackColor = True
        'Button7
        Me.Button7.AccessibleDescription = Nothing
        Me.Button7.AccessibleName = Nothing
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.BackgroundImage = Nothing
        Me.Button7.Font = Nothing
        Me.Button7.Name = "Button7"
        Me.ToolTip1.SetToolTip(Me.Button7, resources.GetString("Button7.ToolTip"))
        Me.Button7.UseVisualStyleBackColor = True
        'Button6
        Me.Button6.AccessibleDescription = Nothing
        Me.Button6.AccessibleName = Nothing
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.BackgroundImage = Nothing
        Me.Button6.Font = Nothing
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Name = "Button6"
        Me.ToolTip1.SetToolTip(Me.Button6, resources.GetString("Button6.ToolTip"))
        Me.Button6.UseVisualStyleBackColor = True
        'Button4
        Me.Button4.AccessibleDescription = Nothing
        Me.Button4.AccessibleName = Nothing
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.BackgroundImage = Nothing
        Me.Button4.Font = Nothing
        Me.Button4.Name = "Button4"
        Me.ToolTip1.SetToolTip(Me.Button4, resources.GetString("Button4.ToolTip"))
        Me.Button4.UseVisualStyleBackColor = True
        'Button3
        Me.Button3.AccessibleDescription = Nothing
        Me.Button3.AccessibleName = Nothing
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.BackgroundImage = Nothing
        Me.Button3.Font = Nothing
        Me.Button3.Name = "Button3"
        Me.ToolTip1.SetToolTip(Me.Button3, resources.GetString("Button3.ToolTip"))
        Me.Button3.UseVisualStyleBackColor = True
        'Button2
        Me.Button2.AccessibleDescription = Nothing
        Me.Button2.AccessibleName = Nothing
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.BackgroundImage = Nothing
        Me.Button2.Font = Nothing
        Me.Button2.Name = "Button2"
        Me.ToolTip1.SetToolTip(Me.Button2, resources.GetString("Button2.ToolTip"))
        Me.Button2.UseVisualStyleBackColor = True
        'Button1
        Me.Button1.AccessibleDescription = Nothing
        Me.Button1.AccessibleName = Nothing
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.BackgroundImage = Nothing
        Me.Button1.Font = Nothing
        Me.Button1.Name = "Button1"
        Me.ToolTip1.SetToolTip(Me.Button1, resources.GetString("Button1.ToolTip"))
        Me.Button1.UseVisualStyleBackColor = True
        'Button14
        Me.Button14.AccessibleDescription = Nothing
        Me.Button14.AccessibleName = Nothing
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.BackgroundImage = Nothing
        Me.Button14.Font = Nothing
        Me.Button14.Name = "Button14"
        Me.ToolTip1.SetToolTip(Me.Button14, resources.GetString("Button14.ToolTip"))
        Me.Button14.UseVisualStyleBackColor = True
        'GroupBox6
        Me.GroupBox6.AccessibleDescription = Nothing
        Me.GroupBox6.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.BackgroundImage = Nothing
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Button12)
        Me.GroupBox6.Controls.Add(Me.logCheckBox)
        Me.GroupBox6.Controls.Add(Me.Explorer7CheckBox)
        Me.GroupBox6.Controls.Add(Me.reginstallerCheckBox)
        Me.GroupBox6.Controls.Add(Me.reinstbackCheckBox)
        Me.GroupBox6.Controls.Add(Me.MSOCheck)
        Me.GroupBox6.Controls.Add(Me.downinstCheckBox)
        Me.GroupBox6.Controls.Add(Me.instshieldCheckBox)
        Me.GroupBox6.Controls.Add(Me.drivercacheCheckBox)
        Me.GroupBox6.Controls.Add(Me.lastgoodCheckBox)
        Me.GroupBox6.Controls.Add(Me.WinTempchk)
        Me.GroupBox6.Controls.Add(Me.hotfixCheckBox)
        Me.GroupBox6.Controls.Add(Me.SP2CheckBox)
        Me.GroupBox6.Controls.Add(Me.SoftDistCheckBox)
        Me.GroupBox6.Controls.Add(Me.PrefetchCheck)
        Me.GroupBox6.Controls.Add(Me.RegPackCheckBox)
        Me.GroupBox6.Controls.Add(Me.offwebCheckBox)
        Me.GroupBox6.Controls.Add(Me.RPCheckBox)
        Me.GroupBox6.Controls.Add(Me.layoutiniCheckBox)
        Me.GroupBox6.Controls.Add(Me.HibCheckBox)
        Me.GroupBox6.Controls.Add(Me.xpupdatesCheckBox)
        Me.GroupBox6.Controls.Add(Me.drwatsonCheckBox)
        Me.GroupBox6.Font = Nothing
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox6, resources.GetString("GroupBox6.ToolTip"))
        'Label15
        Me.Label15.AccessibleDescription = Nothing
        Me.Label15.AccessibleName = Nothing
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Font = Nothing
        Me.Label15.ForeColor = System.Drawing.Color.Green
        Me.Label15.Name = "Label15"
        Me.ToolTip1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        'Label14
        Me.Label14.AccessibleDescription = Nothing
        Me.Label14.AccessibleName = Nothing
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Font = Nothing
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Name = "Label14"
        Me.ToolTip1.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        'Button12
        Me.Button12.AccessibleDescription = Nothing
        Me.Button12.AccessibleName = Nothing
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.BackgroundImage = Nothing
        Me.Button12.Font = Nothing
        Me.Button12.Name = "Button12"
        Me.ToolTip1.SetToolTip(Me.Button12, resources.GetString("Button12.ToolTip"))
        Me.Button12.UseVisualStyleBackColor = True
        'SSCTabs
        Me.SSCTabs.AccessibleDescription = Nothing
        Me.SSCTabs.AccessibleName = Nothing
        resources.ApplyResources(Me.SSCTabs, "SSCTabs")
        Me.SSCTabs.BackgroundImage = Nothing
        Me.SSCTabs.Controls.Add(Me.CurrentTabPage)
        Me.SSCTabs.Controls.Add(Me.OptimizingTabPage)
        Me.SSCTabs.Controls.Add(Me.TabPage2)
        Me.SSCTabs.Controls.Add(Me.TabPage4)
        Me.SSCTabs.Font = Nothing
        Me.SSCTabs.Name = "SSCTabs"
        Me.SSCTabs.SelectedIndex = 0
        Me.ToolTip1.SetToolTip(Me.SSCTabs, resources.GetString("SSCTabs.ToolTip"))
        'CurrentTabPage
        Me.CurrentTabPage.AccessibleDescription = Nothing
        Me.CurrentTabPage.AccessibleName = Nothing
        resources.ApplyResources(Me.CurrentTabPage, "CurrentTabPage")
        Me.CurrentTabPage.BackgroundImage = Nothing
        Me.CurrentTabPage.Controls.Add(Me.Panel1)
        Me.CurrentTabPage.Font = Nothing
        Me.CurrentTabPage.Name = "CurrentTabPage"
        Me.ToolTip1.SetToolTip(Me.CurrentTabPage, resources.GetString("CurrentTabPage.ToolTip"))
        Me.CurrentTabPage.UseVisualStyleBackColor = True
        'Panel1
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.userCleaningGroupBox)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        'userCleaningGroupBox
        Me.userCleaningGroupBox.AccessibleDescription = Nothing
        Me.userCleaningGroupBox.AccessibleName = Nothing
        resources.ApplyResources(Me.userCleaningGroupBox, "userCleaningGroupBox")
        Me.userCleaningGroupBox.BackgroundImage = Nothing
        Me.userCleaningGroupBox.Controls.Add(Me.recycleCheckBox)
        Me.userCleaningGroupBox.Controls.Add(Me.clipCheckBox)
        Me.userCleaningGroupBox.Controls.Add(Me.recentCheckBox)
        Me.userCleaningGroupBox.Controls.Add(Me.historyCheckBox)
        Me.userCleaningGroupBox.Controls.Add(Me.cookiesCheckBox)
        Me.userCleaningGroupBox.Controls.Add(Me.tempintCheckBox)
        Me.userCleaningGroupBox.Controls.Add(Me.UserTempchk)
        Me.userCleaningGroupBox.Controls.Add(Me.javaCheckBox)
        Me.userCleaningGroupBox.Font = Nothing
        Me.userCleaningGroupBox.Name = "userCleaningGroupBox"
        Me.userCleaningGroupBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.userCleaningGroupBox, resources.GetString("userCleaningGroupBox.ToolTip"))
        'GroupBox2
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        'Label11
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Font = Nothing
        Me.Label11.Name = "Label11"
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        'Button8
        Me.Button8.AccessibleDescription = Nothing
        Me.Button8.AccessibleName = Nothing
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.BackgroundImage = Nothing
        Me.Button8.Font = Nothing
        Me.Button8.Name = "Button8"
        Me.ToolTip1.SetToolTip(Me.Button8, resources.GetString("Button8.ToolTip"))
        Me.Button8.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.userjavaCheckBox)
        Me.GroupBox1.Controls.Add(Me.userTextBox)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        'Label4
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Font = Nothing
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        'OptimizingTabPage
        Me.OptimizingTabPage.AccessibleDescription = Nothing
        Me.OptimizingTabPage.AccessibleName = Nothing
        resources.ApplyResources(Me.OptimizingTabPage, "OptimizingTabPage")
        Me.OptimizingTabPage.BackgroundImage = Nothing
        Me.OptimizingTabPage.Controls.Add(Me.Panel2)
        Me.OptimizingTabPage.Font = Nothing
        Me.OptimizingTabPage.Name = "OptimizingTabPage"
        Me.ToolTip1.SetToolTip(Me.OptimizingTabPage, resources.GetString("OptimizingTabPage.ToolTip"))
        Me.OptimizingTabPage.UseVisualStyleBackColor = True
        'Panel2
        Me.Panel2.AccessibleDescription = Nothing
        Me.Panel2.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackgroundImage = Nothing
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Font = Nothing
        Me.Panel2.Name = "Panel2"
        Me.ToolTip1.SetToolTip(Me.Panel2, resources.GetString("Panel2.ToolTip"))
        'GroupBox4
        Me.GroupBox4.AccessibleDescription = Nothing
        Me.GroupBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackgroundImage = Nothing
        Me.GroupBox4.Controls.Add(Me.AGPCheckBox)
        Me.GroupBox4.Controls.Add(Me.PCICheckBox)
        Me.GroupBox4.Controls.Add(Me.FDRAMCheckBox)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.priCheckBox)
        Me.GroupBox4.Controls.Add(Me.AutoLayoutCheck)
        Me.GroupBox4.Controls.Add(Me.RestoreCheck)
        Me.GroupBox4.Font = Nothing
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox4, resources.GetString("GroupBox4.ToolTip"))
        'Button10
        Me.Button10.AccessibleDescription = Nothing
        Me.Button10.AccessibleName = Nothing
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.BackgroundImage = Nothing
        Me.Button10.Font = Nothing
        Me.Button10.Name = "Button10"
        Me.ToolTip1.SetToolTip(Me.Button10, resources.GetString("Button10.ToolTip"))
        Me.Button10.UseVisualStyleBackColor = True
        'Label3
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Font = Nothing
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        'GroupBox3
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Font = Nothing
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox3, resources.GetString("GroupBox3.ToolTip"))
        'TabPage2
        Me.TabPage2.AccessibleDescription = Nothing
        Me.TabPage2.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.BackgroundImage = Nothing
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Font = Nothing
        Me.TabPage2.Name = "TabPage2"
        Me.ToolTip1.SetToolTip(Me.TabPage2, resources.GetString("TabPage2.ToolTip"))
        Me.TabPage2.UseVisualStyleBackColor = True
        'Panel3
        Me.Panel3.AccessibleDescription = Nothing
        Me.Panel3.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackgroundImage = Nothing
        Me.Panel3.Controls.Add(Me.Button14)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Font = Nothing
        Me.Panel3.Name = "Panel3"
        Me.ToolTip1.SetToolTip(Me.Panel3, resources.GetString("Panel3.ToolTip"))
        'Label13
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Font = Nothing
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        'TabPage4
        Me.TabPage4.AccessibleDescription = Nothing
        Me.TabPage4.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.BackgroundImage = Nothing
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Font = Nothing
        Me.TabPage4.Name = "TabPage4"
        Me.ToolTip1.SetToolTip(Me.TabPage4, resources.GetString("TabPage4.ToolTip"))
        Me.TabPage4.UseVisualStyleBackColor = True
        'Panel4
        Me.Panel4.AccessibleDescription = Nothing
        Me.Panel4.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackgroundImage = Nothing
        Me.Panel4.Controls.Add(Me.GroupBox7)
        Me.Panel4.Font = Nothing
        Me.Panel4.Name = "Panel4"
        Me.ToolTip1.SetToolTip(Me.Panel4, resources.GetString("Panel4.ToolTip"))
        'GroupBox7
        Me.GroupBox7.AccessibleDescription = Nothing
        Me.GroupBox7.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.BackgroundImage = Nothing
        Me.GroupBox7.Controls.Add(Me.cplcheckBox)
        Me.GroupBox7.Controls.Add(Me.muicacheCheckBox)
        Me.GroupBox7.Controls.Add(Me.AXCheckBox)
        Me.GroupBox7.Controls.Add(Me.regfilextCheckBox)
        Me.GroupBox7.Controls.Add(Me.regreinstCheckBox)
        Me.GroupBox7.Controls.Add(Me.shareddllsCheckBox)
        Me.GroupBox7.Controls.Add(Me.instsrcCheckBox)
        Me.GroupBox7.Controls.Add(Me.apppathCheckBox)
        Me.GroupBox7.Controls.Add(Me.arpcacheCheckBox)
        Me.GroupBox7.Controls.Add(Me.servicesCheckBox)
        Me.GroupBox7.Controls.Add(Me.uninstCheckBox)
        Me.GroupBox7.Controls.Add(Me.helpCheckBox)
        Me.GroupBox7.Controls.Add(Me.instfoldCheckBox)
        Me.GroupBox7.Font = Nothing
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox7, resources.GetString("GroupBox7.ToolTip"))
        'Button13
        Me.Button13.AccessibleDescription = Nothing
        Me.Button13.AccessibleName = Nothing
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.BackgroundImage = Nothing
        Me.Button13.Font = Nothing
        Me.Button13.ForeColor = System.Drawing.Color.Red
        Me.Button13.Name = "Button13"
        Me.ToolTip1.SetToolTip(Me.Button13, resources.GetString("Button13.ToolTip"))
        Me.Button13.UseVisualStyleBackColor = True
        'rcButton
        Me.rcButton.AccessibleDescription = Nothing
        Me.rcButton.AccessibleName = Nothing
        resources.ApplyResources(Me.rcButton, "rcButton")
        Me.rcButton.BackgroundImage = Nothing
        Me.rcButton.Font = Nothing
        Me.rcButton.Name = "rcButton"
        Me.ToolTip1.SetToolTip(Me.rcButton, resources.GetString("rcButton.ToolTip"))
        Me.rcButton.UseVisualStyleBackColor = True
        'ListBox1
        Me.ListBox1.AccessibleDescription = Nothing
        Me.ListBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.BackgroundImage = Nothing
        Me.ListBox1.CheckOnClick = True
        Me.ListBox1.Font = Nothing
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        Me.ToolTip1.SetToolTip(Me.ListBox1, resources.GetString("ListBox1.ToolTip"))
        'Label16
        Me.Label16.AccessibleDescription = Nothing
        Me.Label16.AccessibleName = Nothing
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Font = Nothing
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        'Label17
        Me.Label17.AccessibleDescription = Nothing
        Me.Label17.AccessibleName = Nothing
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Font = Nothing
        Me.Label17.Name = "Label17"
        Me.ToolTip1.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        'Label18
        Me.Label18.AccessibleDescription = Nothing
        Me.Label18.AccessibleName = Nothing
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Font = Nothing
        Me.Label18.Name = "Label18"
        Me.ToolTip1.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        'Label19
        Me.Label19.AccessibleDescription = Nothing
        Me.Label19.AccessibleName = Nothing
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Font = Nothing
        Me.Label19.Name = "Label19"
        Me.ToolTip1.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        'OpenFileDialog1
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        'CheckBox1
        Me.CheckBox1.AccessibleDescription = Nothing
        Me.CheckBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.BackgroundImage = Nothing
        Me.CheckBox1.Checked = My.MySettings.Default.atisupport
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "atisupport", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox1.Font = Nothing
        Me.CheckBox1.Name = "CheckBox1"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, resources.GetString("CheckBox1.ToolTip"))
        Me.CheckBox1.UseVisualStyleBackColor = True
        'firefoxCheckBox
        Me.firefoxCheckBox.AccessibleDescription = Nothing
        Me.firefoxCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.firefoxCheckBox, "firefoxCheckBox")
        Me.firefoxCheckBox.BackgroundImage = Nothing
        Me.firefoxCheckBox.Checked = My.MySettings.Default.firefox
        Me.firefoxCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "firefox", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.firefoxCheckBox.Font = Nothing
        Me.firefoxCheckBox.Name = "firefoxCheckBox"
        Me.ToolTip1.SetToolTip(Me.firefoxCheckBox, resources.GetString("firefoxCheckBox.ToolTip"))
        Me.firefoxCheckBox.UseVisualStyleBackColor = True
        'AdobeFlashCheckBox
        Me.AdobeFlashCheckBox.AccessibleDescription = Nothing
        Me.AdobeFlashCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.AdobeFlashCheckBox, "AdobeFlashCheckBox")
        Me.AdobeFlashCheckBox.BackgroundImage = Nothing
        Me.AdobeFlashCheckBox.Checked = My.MySettings.Default.adobe
        Me.AdobeFlashCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "adobe", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AdobeFlashCheckBox.Font = Nothing
        Me.AdobeFlashCheckBox.Name = "AdobeFlashCheckBox"
        Me.ToolTip1.SetToolTip(Me.AdobeFlashCheckBox, resources.GetString("AdobeFlashCheckBox.ToolTip"))
        Me.AdobeFlashCheckBox.UseVisualStyleBackColor = True
        'appleCheckBox
        Me.appleCheckBox.AccessibleDescription = Nothing
        Me.appleCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.appleCheckBox, "appleCheckBox")
        Me.appleCheckBox.BackgroundImage = Nothing
        Me.appleCheckBox.Checked = My.MySettings.Default.apple
        Me.appleCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "apple", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.appleCheckBox.Font = Nothing
        Me.appleCheckBox.Name = "appleCheckBox"
        Me.ToolTip1.SetToolTip(Me.appleCheckBox, resources.GetString("appleCheckBox.ToolTip"))
        Me.appleCheckBox.UseVisualStyleBackColor = True
        'apacheCheckBox1
        Me.apacheCheckBox1.AccessibleDescription = Nothing
        Me.apacheCheckBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.apacheCheckBox1, "apacheCheckBox1")
        Me.apacheCheckBox1.BackgroundImage = Nothing
        Me.apacheCheckBox1.Checked = My.MySettings.Default.apache
        Me.apacheCheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "apache", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.apacheCheckBox1.Font = Nothing
        Me.apacheCheckBox1.Name = "apacheCheckBox1"
        Me.ToolTip1.SetToolTip(Me.apacheCheckBox1, resources.GetString("apacheCheckBox1.ToolTip"))
        Me.apacheCheckBox1.UseVisualStyleBackColor = True
        'AVSCheckBox
        Me.AVSCheckBox.AccessibleDescription = Nothing
        Me.AVSCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.AVSCheckBox, "AVSCheckBox")
        Me.AVSCheckBox.BackgroundImage = Nothing
        Me.AVSCheckBox.Checked = My.MySettings.Default.aolcheck
        Me.AVSCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "aolcheck", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AVSCheckBox.Font = Nothing
        Me.AVSCheckBox.Name = "AVSCheckBox"
        Me.ToolTip1.SetToolTip(Me.AVSCheckBox, resources.GetString("AVSCheckBox.ToolTip"))
        Me.AVSCheckBox.UseVisualStyleBackColor = True
        'logCheckBox
        Me.logCheckBox.AccessibleDescription = Nothing
        Me.logCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.logCheckBox, "logCheckBox")
        Me.logCheckBox.BackgroundImage = Nothing
        Me.logCheckBox.Checked = My.MySettings.Default.logf
        Me.logCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "logf", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.logCheckBox.Font = Nothing
        Me.logCheckBox.Name = "logCheckBox"
        Me.ToolTip1.SetToolTip(Me.logCheckBox, resources.GetString("logCheckBox.ToolTip"))
        Me.logCheckBox.UseVisualStyleBackColor = True
        'Explorer7CheckBox
        Me.Explorer7CheckBox.AccessibleDescription = Nothing
        Me.Explorer7CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.Explorer7CheckBox, "Explorer7CheckBox")
        Me.Explorer7CheckBox.BackgroundImage = Nothing
        Me.Explorer7CheckBox.Checked = My.MySettings.Default.ieu
        Me.Explorer7CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ieu", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Explorer7CheckBox.Font = Nothing
        Me.Explorer7CheckBox.Name = "Explorer7CheckBox"
        Me.ToolTip1.SetToolTip(Me.Explorer7CheckBox, resources.GetString("Explorer7CheckBox.ToolTip"))
        Me.Explorer7CheckBox.UseVisualStyleBackColor = True
        'reginstallerCheckBox
        Me.reginstallerCheckBox.AccessibleDescription = Nothing
        Me.reginstallerCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.reginstallerCheckBox, "reginstallerCheckBox")
        Me.reginstallerCheckBox.BackgroundImage = Nothing
        Me.reginstallerCheckBox.Checked = My.MySettings.Default.id
        Me.reginstallerCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "id", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.reginstallerCheckBox.Font = Nothing
        Me.reginstallerCheckBox.Name = "reginstallerCheckBox"
        Me.ToolTip1.SetToolTip(Me.reginstallerCheckBox, resources.GetString("reginstallerCheckBox.ToolTip"))
        Me.reginstallerCheckBox.UseVisualStyleBackColor = True
        'reinstbackCheckBox
        Me.reinstbackCheckBox.AccessibleDescription = Nothing
        Me.reinstbackCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.reinstbackCheckBox, "reinstbackCheckBox")
        Me.reinstbackCheckBox.BackgroundImage = Nothing
        Me.reinstbackCheckBox.Checked = My.MySettings.Default.rb
        Me.reinstbackCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "rb", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.reinstbackCheckBox.Font = Nothing
        Me.reinstbackCheckBox.Name = "reinstbackCheckBox"
        Me.ToolTip1.SetToolTip(Me.reinstbackCheckBox, resources.GetString("reinstbackCheckBox.ToolTip"))
        Me.reinstbackCheckBox.UseVisualStyleBackColor = True
        'MSOCheck
        Me.MSOCheck.AccessibleDescription = Nothing
        Me.MSOCheck.AccessibleName = Nothing
        resources.ApplyResources(Me.MSOCheck, "MSOCheck")
        Me.MSOCheck.BackgroundImage = Nothing
        Me.MSOCheck.Checked = My.MySettings.Default.msochk
        Me.MSOCheck.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "msochk", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MSOCheck.Font = Nothing
        Me.MSOCheck.Name = "MSOCheck"
        Me.ToolTip1.SetToolTip(Me.MSOCheck, resources.GetString("MSOCheck.ToolTip"))
        Me.MSOCheck.UseVisualStyleBackColor = True
        'downinstCheckBox
        Me.downinstCheckBox.AccessibleDescription = Nothing
        Me.downinstCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.downinstCheckBox, "downinstCheckBox")
        Me.downinstCheckBox.BackgroundImage = Nothing
        Me.downinstCheckBox.Checked = My.MySettings.Default.downinst
        Me.downinstCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "downinst", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.downinstCheckBox.Font = Nothing
        Me.downinstCheckBox.Name = "downinstCheckBox"
        Me.ToolTip1.SetToolTip(Me.downinstCheckBox, resources.GetString("downinstCheckBox.ToolTip"))
        Me.downinstCheckBox.UseVisualStyleBackColor = True
        'instshieldCheckBox
        Me.instshieldCheckBox.AccessibleDescription = Nothing
        Me.instshieldCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.instshieldCheckBox, "instshieldCheckBox")
        Me.instshieldCheckBox.BackgroundImage = Nothing
        Me.instshieldCheckBox.Checked = My.MySettings.Default.instshield
        Me.instshieldCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "instshield", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.instshieldCheckBox.Font = Nothing
        Me.instshieldCheckBox.Name = "instshieldCheckBox"
        Me.ToolTip1.SetToolTip(Me.instshieldCheckBox, resources.GetString("instshieldCheckBox.ToolTip"))
        Me.instshieldCheckBox.UseVisualStyleBackColor = True
        'drivercacheCheckBox
        Me.drivercacheCheckBox.AccessibleDescription = Nothing
        Me.drivercacheCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.drivercacheCheckBox, "drivercacheCheckBox")
        Me.drivercacheCheckBox.BackgroundImage = Nothing
        Me.drivercacheCheckBox.Checked = My.MySettings.Default.drivercache
        Me.drivercacheCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "drivercache", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.drivercacheCheckBox.Font = Nothing
        Me.drivercacheCheckBox.Name = "drivercacheCheckBox"
        Me.ToolTip1.SetToolTip(Me.drivercacheCheckBox, resources.GetString("drivercacheCheckBox.ToolTip"))
        Me.drivercacheCheckBox.UseVisualStyleBackColor = True
        'lastgoodCheckBox
        Me.lastgoodCheckBox.AccessibleDescription = Nothing
        Me.lastgoodCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.lastgoodCheckBox, "lastgoodCheckBox")
        Me.lastgoodCheckBox.BackgroundImage = Nothing
        Me.lastgoodCheckBox.Checked = My.MySettings.Default.lastgood
        Me.lastgoodCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "lastgood", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lastgoodCheckBox.Font = Nothing
        Me.lastgoodCheckBox.Name = "lastgoodCheckBox"
        Me.ToolTip1.SetToolTip(Me.lastgoodCheckBox, resources.GetString("lastgoodCheckBox.ToolTip"))
        Me.lastgoodCheckBox.UseVisualStyleBackColor = True
        'WinTempchk
        Me.WinTempchk.AccessibleDescription = Nothing
        Me.WinTempchk.AccessibleName = Nothing
        resources.ApplyResources(Me.WinTempchk, "WinTempchk")
        Me.WinTempchk.BackgroundImage = Nothing
        Me.WinTempchk.Checked = My.MySettings.Default.wt
        Me.WinTempchk.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "wt", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.WinTempchk.Font = Nothing
        Me.WinTempchk.Name = "WinTempchk"
        Me.ToolTip1.SetToolTip(Me.WinTempchk, resources.GetString("WinTempchk.ToolTip"))
        Me.WinTempchk.UseVisualStyleBackColor = True
        'hotfixCheckBox
        Me.hotfixCheckBox.AccessibleDescription = Nothing
        Me.hotfixCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.hotfixCheckBox, "hotfixCheckBox")
        Me.hotfixCheckBox.BackgroundImage = Nothing
        Me.hotfixCheckBox.Checked = My.MySettings.Default.hfb
        Me.hotfixCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "hfb", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.hotfixCheckBox.Font = Nothing
        Me.hotfixCheckBox.Name = "hotfixCheckBox"
        Me.ToolTip1.SetToolTip(Me.hotfixCheckBox, resources.GetString("hotfixCheckBox.ToolTip"))
        Me.hotfixCheckBox.UseVisualStyleBackColor = True
        'SP2CheckBox
        Me.SP2CheckBox.AccessibleDescription = Nothing
        Me.SP2CheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.SP2CheckBox, "SP2CheckBox")
        Me.SP2CheckBox.BackgroundImage = Nothing
        Me.SP2CheckBox.Checked = My.MySettings.Default.spib
        Me.SP2CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "spib", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SP2CheckBox.Font = Nothing
        Me.SP2CheckBox.Name = "SP2CheckBox"
        Me.ToolTip1.SetToolTip(Me.SP2CheckBox, resources.GetString("SP2CheckBox.ToolTip"))
        Me.SP2CheckBox.UseVisualStyleBackColor = True
        'SoftDistCheckBox
        Me.SoftDistCheckBox.AccessibleDescription = Nothing
        Me.SoftDistCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.SoftDistCheckBox, "SoftDistCheckBox")
        Me.SoftDistCheckBox.BackgroundImage = Nothing
        Me.SoftDistCheckBox.Checked = My.MySettings.Default.sdd
        Me.SoftDistCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "sdd", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SoftDistCheckBox.Font = Nothing
        Me.SoftDistCheckBox.Name = "SoftDistCheckBox"
        Me.ToolTip1.SetToolTip(Me.SoftDistCheckBox, resources.GetString("SoftDistCheckBox.ToolTip"))
        Me.SoftDistCheckBox.UseVisualStyleBackColor = True
        'PrefetchCheck
        Me.PrefetchCheck.AccessibleDescription = Nothing
        Me.PrefetchCheck.AccessibleName = Nothing
        resources.ApplyResources(Me.PrefetchCheck, "PrefetchCheck")
        Me.PrefetchCheck.BackgroundImage = Nothing
        Me.PrefetchCheck.Checked = My.MySettings.Default.pf
        Me.PrefetchCheck.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "pf", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.PrefetchCheck.Font = Nothing
        Me.PrefetchCheck.Name = "PrefetchCheck"
        Me.ToolTip1.SetToolTip(Me.PrefetchCheck, resources.GetString("PrefetchCheck.ToolTip"))
        Me.PrefetchCheck.UseVisualStyleBackColor = True
        'RegPackCheckBox
        Me.RegPackCheckBox.AccessibleDescription = Nothing
        Me.RegPackCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.RegPackCheckBox, "RegPackCheckBox")
        Me.RegPackCheckBox.BackgroundImage = Nothing
        Me.RegPackCheckBox.Checked = My.MySettings.Default.regpack
        Me.RegPackCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "regpack", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RegPackCheckBox.Font = Nothing
        Me.RegPackCheckBox.Name = "RegPackCheckBox"
        Me.ToolTip1.SetToolTip(Me.RegPackCheckBox, resources.GetString("RegPackCheckBox.ToolTip"))
        Me.RegPackCheckBox.UseVisualStyleBackColor = True
        'offwebCheckBox
        Me.offwebCheckBox.AccessibleDescription = Nothing
        Me.offwebCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.offwebCheckBox, "offwebCheckBox")
        Me.offwebCheckBox.BackgroundImage = Nothing
        Me.offwebCheckBox.Checked = My.MySettings.Default.owp
        Me.offwebCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "owp", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.offwebCheckBox.Font = Nothing
        Me.offwebCheckBox.Name = "offwebCheckBox"
        Me.ToolTip1.SetToolTip(Me.offwebCheckBox, resources.GetString("offwebCheckBox.ToolTip"))
        Me.offwebCheckBox.UseVisualStyleBackColor = True
        'RPCheckBox
        Me.RPCheckBox.AccessibleDescription = Nothing
        Me.RPCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.RPCheckBox, "RPCheckBox")
        Me.RPCheckBox.BackgroundImage = Nothing
        Me.RPCheckBox.Checked = My.MySettings.Default.rp
        Me.RPCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "rp", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RPCheckBox.Font = Nothing
        Me.RPCheckBox.Name = "RPCheckBox"
        Me.ToolTip1.SetToolTip(Me.RPCheckBox, resources.GetString("RPCheckBox.ToolTip"))
        Me.RPCheckBox.UseVisualStyleBackColor = True
        'layoutiniCheckBox
        Me.layoutiniCheckBox.AccessibleDescription = Nothing
        Me.layoutiniCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.layoutiniCheckBox, "layoutiniCheckBox")
        Me.layoutiniCheckBox.BackgroundImage = Nothing
        Me.layoutiniCheckBox.Checked = My.MySettings.Default.lay
        Me.layoutiniCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "lay", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.layoutiniCheckBox.Font = Nothing
        Me.layoutiniCheckBox.Name = "layoutiniCheckBox"
        Me.ToolTip1.SetToolTip(Me.layoutiniCheckBox, resources.GetString("layoutiniCheckBox.ToolTip"))
        Me.layoutiniCheckBox.UseVisualStyleBackColor = True
        'HibCheckBox
        Me.HibCheckBox.AccessibleDescription = Nothing
        Me.HibCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.HibCheckBox, "HibCheckBox")
        Me.HibCheckBox.BackgroundImage = Nothing
        Me.HibCheckBox.Checked = My.MySettings.Default.hib
        Me.HibCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "hib", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HibCheckBox.Font = Nothing
        Me.HibCheckBox.Name = "HibCheckBox"
        Me.ToolTip1.SetToolTip(Me.HibCheckBox, resources.GetString("HibCheckBox.ToolTip"))
        Me.HibCheckBox.UseVisualStyleBackColor = True
        'xpupdatesCheckBox
        Me.xpupdatesCheckBox.AccessibleDescription = Nothing
        Me.xpupdatesCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.xpupdatesCheckBox, "xpupdatesCheckBox")
        Me.xpupdatesCheckBox.BackgroundImage = Nothing
        Me.xpupdatesCheckBox.Checked = My.MySettings.Default.wub
        Me.xpupdatesCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "wub", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.xpupdatesCheckBox.Font = Nothing
        Me.xpupdatesCheckBox.Name = "xpupdatesCheckBox"
        Me.ToolTip1.SetToolTip(Me.xpupdatesCheckBox, resources.GetString("xpupdatesCheckBox.ToolTip"))
        Me.xpupdatesCheckBox.UseVisualStyleBackColor = True
        'drwatsonCheckBox
        Me.drwatsonCheckBox.AccessibleDescription = Nothing
        Me.drwatsonCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.drwatsonCheckBox, "drwatsonCheckBox")
        Me.drwatsonCheckBox.BackgroundImage = Nothing
        Me.drwatsonCheckBox.Checked = My.MySettings.Default.dwl
        Me.drwatsonCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "dwl", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.drwatsonCheckBox.Font = Nothing
        Me.drwatsonCheckBox.Name = "drwatsonCheckBox"
        Me.ToolTip1.SetToolTip(Me.drwatsonCheckBox, resources.GetString("drwatsonCheckBox.ToolTip"))
        Me.drwatsonCheckBox.UseVisualStyleBackColor = True
        'recycleCheckBox
        Me.recycleCheckBox.AccessibleDescription = Nothing
        Me.recycleCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.recycleCheckBox, "recycleCheckBox")
        Me.recycleCheckBox.BackgroundImage = Nothing
        Me.recycleCheckBox.Checked = My.MySettings.Default.recycl
        Me.recycleCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "recycl", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.recycleCheckBox.Font = Nothing
        Me.recycleCheckBox.Name = "recycleCheckBox"
        Me.ToolTip1.SetToolTip(Me.recycleCheckBox, resources.GetString("recycleCheckBox.ToolTip"))
        Me.recycleCheckBox.UseVisualStyleBackColor = True
        'clipCheckBox
        Me.clipCheckBox.AccessibleDescription = Nothing
        Me.clipCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.clipCheckBox, "clipCheckBox")
        Me.clipCheckBox.BackgroundImage = Nothing
        Me.clipCheckBox.Checked = My.MySettings.Default.cb
        Me.clipCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cb", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.clipCheckBox.Font = Nothing
        Me.clipCheckBox.Name = "clipCheckBox"
        Me.ToolTip1.SetToolTip(Me.clipCheckBox, resources.GetString("clipCheckBox.ToolTip"))
        Me.clipCheckBox.UseVisualStyleBackColor = True
        'recentCheckBox
        Me.recentCheckBox.AccessibleDescription = Nothing
        Me.recentCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.recentCheckBox, "recentCheckBox")
        Me.recentCheckBox.BackgroundImage = Nothing
        Me.recentCheckBox.Checked = My.MySettings.Default.recent
        Me.recentCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "recent", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.recentCheckBox.Font = Nothing
        Me.recentCheckBox.Name = "recentCheckBox"
        Me.ToolTip1.SetToolTip(Me.recentCheckBox, resources.GetString("recentCheckBox.ToolTip"))
        Me.recentCheckBox.UseVisualStyleBackColor = True
        'historyCheckBox
        Me.historyCheckBox.AccessibleDescription = Nothing
        Me.historyCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.historyCheckBox, "historyCheckBox")
        Me.historyCheckBox.BackgroundImage = Nothing
        Me.historyCheckBox.Checked = My.MySettings.Default.iehist
        Me.historyCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "iehist", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.historyCheckBox.Font = Nothing
        Me.historyCheckBox.Name = "historyCheckBox"
        Me.ToolTip1.SetToolTip(Me.historyCheckBox, resources.GetString("historyCheckBox.ToolTip"))
        Me.historyCheckBox.UseVisualStyleBackColor = True
        'cookiesCheckBox
        Me.cookiesCheckBox.AccessibleDescription = Nothing
        Me.cookiesCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.cookiesCheckBox, "cookiesCheckBox")
        Me.cookiesCheckBox.BackgroundImage = Nothing
        Me.cookiesCheckBox.Checked = My.MySettings.Default.iecookies
        Me.cookiesCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "iecookies", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cookiesCheckBox.Font = Nothing
        Me.cookiesCheckBox.Name = "cookiesCheckBox"
        Me.ToolTip1.SetToolTip(Me.cookiesCheckBox, resources.GetString("cookiesCheckBox.ToolTip"))
        Me.cookiesCheckBox.UseVisualStyleBackColor = True
        'tempintCheckBox
        Me.tempintCheckBox.AccessibleDescription = Nothing
        Me.tempintCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.tempintCheckBox, "tempintCheckBox")
        Me.tempintCheckBox.BackgroundImage = Nothing
        Me.tempintCheckBox.Checked = My.MySettings.Default.itemp
        Me.tempintCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "itemp", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tempintCheckBox.Font = Nothing
        Me.tempintCheckBox.Name = "tempintCheckBox"
        Me.ToolTip1.SetToolTip(Me.tempintCheckBox, resources.GetString("tempintCheckBox.ToolTip"))
        Me.tempintCheckBox.UseVisualStyleBackColor = True
        'UserTempchk
        resources.ApplyResources(Me.UserTempchk, "UserTempchk")
        Me.UserTempchk.AccessibleName = Nothing
        Me.UserTempchk.BackgroundImage = Nothing
        Me.UserTempchk.Checked = My.MySettings.Default.cutemp
        Me.UserTempchk.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cutemp", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.UserTempchk.Font = Nothing
        Me.UserTempchk.Name = "UserTempchk"
        Me.ToolTip1.SetToolTip(Me.UserTempchk, resources.GetString("UserTempchk.ToolTip"))
        Me.UserTempchk.UseVisualStyleBackColor = True
        'javaCheckBox
        Me.javaCheckBox.AccessibleDescription = Nothing
        Me.javaCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.javaCheckBox, "javaCheckBox")
        Me.javaCheckBox.BackgroundImage = Nothing
        Me.javaCheckBox.Checked = My.MySettings.Default.jcu
        Me.javaCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "jcu", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.javaCheckBox.Font = Nothing
        Me.javaCheckBox.Name = "javaCheckBox"
        Me.ToolTip1.SetToolTip(Me.javaCheckBox, resources.GetString("javaCheckBox.ToolTip"))
        Me.javaCheckBox.UseVisualStyleBackColor = True
        'userjavaCheckBox
        Me.userjavaCheckBox.AccessibleDescription = Nothing
        Me.userjavaCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.userjavaCheckBox, "userjavaCheckBox")
        Me.userjavaCheckBox.BackgroundImage = Nothing
        Me.userjavaCheckBox.Checked = My.MySettings.Default.ujc
        Me.userjavaCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ujc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.userjavaCheckBox.Font = Nothing
        Me.userjavaCheckBox.Name = "userjavaCheckBox"
        Me.ToolTip1.SetToolTip(Me.userjavaCheckBox, resources.GetString("userjavaCheckBox.ToolTip"))
        Me.userjavaCheckBox.UseVisualStyleBackColor = True
        'userTextBox
        Me.userTextBox.AccessibleDescription = Nothing
        Me.userTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.userTextBox, "userTextBox")
        Me.userTextBox.BackgroundImage = Nothing
        Me.userTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ujcname", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.userTextBox.Font = Nothing
        Me.userTextBox.Name = "userTextBox"
        Me.userTextBox.Text = My.MySettings.Default.ujcname
        Me.ToolTip1.SetToolTip(Me.userTextBox, resources.GetString("userTextBox.ToolTip"))
        'cplcheckBox
        Me.cplcheckBox.AccessibleDescription = Nothing
        Me.cplcheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.cplcheckBox, "cplcheckBox")
        Me.cplcheckBox.BackgroundImage = Nothing
        Me.cplcheckBox.Checked = My.MySettings.Default.cpls
        Me.cplcheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cplcheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "cpls", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cplcheckBox.Font = Nothing
        Me.cplcheckBox.Name = "cplcheckBox"
        Me.ToolTip1.SetToolTip(Me.cplcheckBox, resources.GetString("cplcheckBox.ToolTip"))
        Me.cplcheckBox.UseVisualStyleBackColor = True
        'muicacheCheckBox
        Me.muicacheCheckBox.AccessibleDescription = Nothing
        Me.muicacheCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.muicacheCheckBox, "muicacheCheckBox")
        Me.muicacheCheckBox.BackgroundImage = Nothing
        Me.muicacheCheckBox.Checked = My.MySettings.Default.muic
        Me.muicacheCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.muicacheCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "muic", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.muicacheCheckBox.Font = Nothing
        Me.muicacheCheckBox.Name = "muicacheCheckBox"
        Me.ToolTip1.SetToolTip(Me.muicacheCheckBox, resources.GetString("muicacheCheckBox.ToolTip"))
        Me.muicacheCheckBox.UseVisualStyleBackColor = True
        'AXCheckBox
        Me.AXCheckBox.AccessibleDescription = Nothing
        Me.AXCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.AXCheckBox, "AXCheckBox")
        Me.AXCheckBox.BackgroundImage = Nothing
        Me.AXCheckBox.Checked = My.MySettings.Default.clsid
        Me.AXCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AXCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "clsid", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AXCheckBox.Font = Nothing
        Me.AXCheckBox.Name = "AXCheckBox"
        Me.ToolTip1.SetToolTip(Me.AXCheckBox, resources.GetString("AXCheckBox.ToolTip"))
        Me.AXCheckBox.UseVisualStyleBackColor = True
        'regfilextCheckBox
        Me.regfilextCheckBox.AccessibleDescription = Nothing
        Me.regfilextCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.regfilextCheckBox, "regfilextCheckBox")
        Me.regfilextCheckBox.BackgroundImage = Nothing
        Me.regfilextCheckBox.Checked = My.MySettings.Default.unusedext
        Me.regfilextCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.regfilextCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "unusedext", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.regfilextCheckBox.Font = Nothing
        Me.regfilextCheckBox.Name = "regfilextCheckBox"
        Me.ToolTip1.SetToolTip(Me.regfilextCheckBox, resources.GetString("regfilextCheckBox.ToolTip"))
        Me.regfilextCheckBox.UseVisualStyleBackColor = True
        'regreinstCheckBox
        Me.regreinstCheckBox.AccessibleDescription = Nothing
        Me.regreinstCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.regreinstCheckBox, "regreinstCheckBox")
        Me.regreinstCheckBox.BackgroundImage = Nothing
        Me.regreinstCheckBox.Checked = My.MySettings.Default.reinstback
        Me.regreinstCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.regreinstCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "reinstback", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.regreinstCheckBox.Font = Nothing
        Me.regreinstCheckBox.Name = "regreinstCheckBox"
        Me.ToolTip1.SetToolTip(Me.regreinstCheckBox, resources.GetString("regreinstCheckBox.ToolTip"))
        Me.regreinstCheckBox.UseVisualStyleBackColor = True
        'shareddllsCheckBox
        Me.shareddllsCheckBox.AccessibleDescription = Nothing
        Me.shareddllsCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.shareddllsCheckBox, "shareddllsCheckBox")
        Me.shareddllsCheckBox.BackgroundImage = Nothing
        Me.shareddllsCheckBox.Checked = My.MySettings.Default.shareddlls
        Me.shareddllsCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.shareddllsCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "shareddlls", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.shareddllsCheckBox.Font = Nothing
        Me.shareddllsCheckBox.Name = "shareddllsCheckBox"
        Me.ToolTip1.SetToolTip(Me.shareddllsCheckBox, resources.GetString("shareddllsCheckBox.ToolTip"))
        Me.shareddllsCheckBox.UseVisualStyleBackColor = True
        'instsrcCheckBox
        Me.instsrcCheckBox.AccessibleDescription = Nothing
        Me.instsrcCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.instsrcCheckBox, "instsrcCheckBox")
        Me.instsrcCheckBox.BackgroundImage = Nothing
        Me.instsrcCheckBox.Checked = My.MySettings.Default.instsourc
        Me.instsrcCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.instsrcCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "instsourc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.instsrcCheckBox.Font = Nothing
        Me.instsrcCheckBox.Name = "instsrcCheckBox"
        Me.ToolTip1.SetToolTip(Me.instsrcCheckBox, resources.GetString("instsrcCheckBox.ToolTip"))
        Me.instsrcCheckBox.UseVisualStyleBackColor = True
        'apppathCheckBox
        Me.apppathCheckBox.AccessibleDescription = Nothing
        Me.apppathCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.apppathCheckBox, "apppathCheckBox")
        Me.apppathCheckBox.BackgroundImage = Nothing
        Me.apppathCheckBox.Checked = My.MySettings.Default.applpath
        Me.apppathCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.apppathCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "applpath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.apppathCheckBox.Font = Nothing
        Me.apppathCheckBox.Name = "apppathCheckBox"
        Me.ToolTip1.SetToolTip(Me.apppathCheckBox, resources.GetString("apppathCheckBox.ToolTip"))
        Me.apppathCheckBox.UseVisualStyleBackColor = True
        'arpcacheCheckBox
        Me.arpcacheCheckBox.AccessibleDescription = Nothing
        Me.arpcacheCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.arpcacheCheckBox, "arpcacheCheckBox")
        Me.arpcacheCheckBox.BackgroundImage = Nothing
        Me.arpcacheCheckBox.Checked = My.MySettings.Default.arpc
        Me.arpcacheCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.arpcacheCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "arpc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.arpcacheCheckBox.Font = Nothing
        Me.arpcacheCheckBox.Name = "arpcacheCheckBox"
        Me.ToolTip1.SetToolTip(Me.arpcacheCheckBox, resources.GetString("arpcacheCheckBox.ToolTip"))
        Me.arpcacheCheckBox.UseVisualStyleBackColor = True
        'servicesCheckBox
        Me.servicesCheckBox.AccessibleDescription = Nothing
        Me.servicesCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.servicesCheckBox, "servicesCheckBox")
        Me.servicesCheckBox.BackgroundImage = Nothing
        Me.servicesCheckBox.Checked = My.MySettings.Default.servdrv
        Me.servicesCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.servicesCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "servdrv", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.servicesCheckBox.Font = Nothing
        Me.servicesCheckBox.Name = "servicesCheckBox"
        Me.ToolTip1.SetToolTip(Me.servicesCheckBox, resources.GetString("servicesCheckBox.ToolTip"))
        Me.servicesCheckBox.UseVisualStyleBackColor = True
        'uninstCheckBox
        Me.uninstCheckBox.AccessibleDescription = Nothing
        Me.uninstCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.uninstCheckBox, "uninstCheckBox")
        Me.uninstCheckBox.BackgroundImage = Nothing
        Me.uninstCheckBox.Checked = My.MySettings.Default.uninstall
        Me.uninstCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "uninstall", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.uninstCheckBox.Font = Nothing
        Me.uninstCheckBox.Name = "uninstCheckBox"
        Me.ToolTip1.SetToolTip(Me.uninstCheckBox, resources.GetString("uninstCheckBox.ToolTip"))
        Me.uninstCheckBox.UseVisualStyleBackColor = True
        'helpCheckBox
        Me.helpCheckBox.AccessibleDescription = Nothing
        Me.helpCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.helpCheckBox, "helpCheckBox")
        Me.helpCheckBox.BackgroundImage = Nothing
        Me.helpCheckBox.Checked = My.MySettings.Default.helpfiles
        Me.helpCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.helpCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "helpfiles", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.helpCheckBox.Font = Nothing
        Me.helpCheckBox.Name = "helpCheckBox"
        Me.ToolTip1.SetToolTip(Me.helpCheckBox, resources.GetString("helpCheckBox.ToolTip"))
        Me.helpCheckBox.UseVisualStyleBackColor = True
        'instfoldCheckBox
        Me.instfoldCheckBox.AccessibleDescription = Nothing
        Me.instfoldCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.instfoldCheckBox, "instfoldCheckBox")
        Me.instfoldCheckBox.BackgroundImage = Nothing
        Me.instfoldCheckBox.Checked = My.MySettings.Default.installerfolders
        Me.instfoldCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.instfoldCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "installerfolders", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.instfoldCheckBox.Font = Nothing
        Me.instfoldCheckBox.Name = "instfoldCheckBox"
        Me.ToolTip1.SetToolTip(Me.instfoldCheckBox, resources.GetString("instfoldCheckBox.ToolTip"))
        Me.instfoldCheckBox.UseVisualStyleBackColor = True
        'Form1
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.rcButton)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.CleanButton)
        Me.Controls.Add(Me.SSCTabs)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.analyzeButton)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = Nothing
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.SSCTabs.ResumeLayout(False)
        Me.CurrentTabPage.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.userCleaningGroupBox.ResumeLayout(False)
        Me.userCleaningGroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.OptimizingTabPage.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
