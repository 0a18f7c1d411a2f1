<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mainBarcodeWorkspace
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainBarcodeWorkspace))
        Me.Label2 = New System.Windows.Forms.Label
        Me.bcStart = New System.Windows.Forms.TextBox
        Me.bcEnd = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GenerateLabelsButton = New System.Windows.Forms.Button
        Me.printLabels = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.boxNumber = New System.Windows.Forms.TextBox
        Me.printConfigButton = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pageUsageLabel = New System.Windows.Forms.Label
        Me.NotEffecientLabel = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.YesEffecientLabel = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStrip_StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.printingProgressBar = New System.Windows.Forms.ProgressBar
        Me.returnToBoxScanPanel = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.returnBoxScannerTimeOut = New System.Windows.Forms.Label
        Me.returnBoxScanner_GoNow = New System.Windows.Forms.Button
        Me.returnBoxScanner_Cancel = New System.Windows.Forms.Button
        Me.returnBoxScannerProgressBar = New System.Windows.Forms.ProgressBar
        Me.returnToBoxScanTimer = New System.Windows.Forms.Timer(Me.components)
        Me.toggleBoxOrDoc = New System.Windows.Forms.LinkLabel
        Me.boxScanDoPrintNowPanel = New System.Windows.Forms.Panel
        Me.boxScanDoPrintNow_Cancel = New System.Windows.Forms.Button
        Me.boxScanDoPrintNow_YesNow = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.boxScanCurBoxIDLabel = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.returnToBoxScanner = New System.Windows.Forms.LinkLabel
        Me.StatusStrip1.SuspendLayout()
        Me.returnToBoxScanPanel.SuspendLayout()
        Me.boxScanDoPrintNowPanel.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(135, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Page Counter:"
        '
        'bcStart
        '
        Me.bcStart.Location = New System.Drawing.Point(138, 25)
        Me.bcStart.Name = "bcStart"
        Me.bcStart.Size = New System.Drawing.Size(83, 20)
        Me.bcStart.TabIndex = 5
        Me.bcStart.Text = "1"
        '
        'bcEnd
        '
        Me.bcEnd.Location = New System.Drawing.Point(247, 25)
        Me.bcEnd.Name = "bcEnd"
        Me.bcEnd.Size = New System.Drawing.Size(83, 20)
        Me.bcEnd.TabIndex = 6
        Me.bcEnd.Text = "80"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(223, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "-to-"
        '
        'GenerateLabelsButton
        '
        Me.GenerateLabelsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GenerateLabelsButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenerateLabelsButton.Location = New System.Drawing.Point(667, 40)
        Me.GenerateLabelsButton.Name = "GenerateLabelsButton"
        Me.GenerateLabelsButton.Size = New System.Drawing.Size(133, 42)
        Me.GenerateLabelsButton.TabIndex = 8
        Me.GenerateLabelsButton.Text = "Generate Labels"
        Me.GenerateLabelsButton.UseVisualStyleBackColor = True
        '
        'printLabels
        '
        Me.printLabels.AutoSize = True
        Me.printLabels.Checked = True
        Me.printLabels.CheckState = System.Windows.Forms.CheckState.Checked
        Me.printLabels.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printLabels.Location = New System.Drawing.Point(138, 49)
        Me.printLabels.Name = "printLabels"
        Me.printLabels.Size = New System.Drawing.Size(171, 16)
        Me.printLabels.TabIndex = 9
        Me.printLabels.Text = "Print Labels Automatically on Pages"
        Me.printLabels.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Box Number:"
        '
        'boxNumber
        '
        Me.boxNumber.Location = New System.Drawing.Point(12, 25)
        Me.boxNumber.Name = "boxNumber"
        Me.boxNumber.Size = New System.Drawing.Size(83, 20)
        Me.boxNumber.TabIndex = 0
        Me.boxNumber.Text = "1"
        '
        'printConfigButton
        '
        Me.printConfigButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.printConfigButton.Location = New System.Drawing.Point(667, 12)
        Me.printConfigButton.Name = "printConfigButton"
        Me.printConfigButton.Size = New System.Drawing.Size(133, 23)
        Me.printConfigButton.TabIndex = 12
        Me.printConfigButton.Text = "Printer Setup"
        Me.printConfigButton.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(365, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Pages Required:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(353, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(2, 80)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'pageUsageLabel
        '
        Me.pageUsageLabel.AutoSize = True
        Me.pageUsageLabel.Location = New System.Drawing.Point(371, 28)
        Me.pageUsageLabel.Name = "pageUsageLabel"
        Me.pageUsageLabel.Size = New System.Drawing.Size(70, 13)
        Me.pageUsageLabel.TabIndex = 15
        Me.pageUsageLabel.Text = "2 label pages"
        '
        'NotEffecientLabel
        '
        Me.NotEffecientLabel.AutoSize = True
        Me.NotEffecientLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotEffecientLabel.ForeColor = System.Drawing.Color.Red
        Me.NotEffecientLabel.Location = New System.Drawing.Point(371, 52)
        Me.NotEffecientLabel.Name = "NotEffecientLabel"
        Me.NotEffecientLabel.Size = New System.Drawing.Size(78, 13)
        Me.NotEffecientLabel.TabIndex = 16
        Me.NotEffecientLabel.Text = "Not Efficient"
        Me.NotEffecientLabel.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(138, 67)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(191, 16)
        Me.CheckBox2.TabIndex = 17
        Me.CheckBox2.Text = "Automatically allocate items in Database"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'YesEffecientLabel
        '
        Me.YesEffecientLabel.AutoSize = True
        Me.YesEffecientLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YesEffecientLabel.ForeColor = System.Drawing.Color.Green
        Me.YesEffecientLabel.Location = New System.Drawing.Point(373, 52)
        Me.YesEffecientLabel.Name = "YesEffecientLabel"
        Me.YesEffecientLabel.Size = New System.Drawing.Size(101, 13)
        Me.YesEffecientLabel.TabIndex = 19
        Me.YesEffecientLabel.Text = "Efficient Printing"
        Me.YesEffecientLabel.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStrip_StatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 864)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(812, 22)
        Me.StatusStrip1.TabIndex = 21
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStrip_StatusLabel
        '
        Me.ToolStrip_StatusLabel.Name = "ToolStrip_StatusLabel"
        Me.ToolStrip_StatusLabel.Size = New System.Drawing.Size(25, 17)
        Me.ToolStrip_StatusLabel.Text = "Idle"
        '
        'printingProgressBar
        '
        Me.printingProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.printingProgressBar.Location = New System.Drawing.Point(376, 69)
        Me.printingProgressBar.Name = "printingProgressBar"
        Me.printingProgressBar.Size = New System.Drawing.Size(235, 14)
        Me.printingProgressBar.TabIndex = 22
        Me.printingProgressBar.Visible = False
        '
        'returnToBoxScanPanel
        '
        Me.returnToBoxScanPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.returnToBoxScanPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.returnToBoxScanPanel.Controls.Add(Me.Label16)
        Me.returnToBoxScanPanel.Controls.Add(Me.GroupBox7)
        Me.returnToBoxScanPanel.Controls.Add(Me.GroupBox6)
        Me.returnToBoxScanPanel.Controls.Add(Me.Panel4)
        Me.returnToBoxScanPanel.Controls.Add(Me.returnBoxScannerProgressBar)
        Me.returnToBoxScanPanel.Controls.Add(Me.returnBoxScanner_Cancel)
        Me.returnToBoxScanPanel.Controls.Add(Me.returnBoxScanner_GoNow)
        Me.returnToBoxScanPanel.Controls.Add(Me.returnBoxScannerTimeOut)
        Me.returnToBoxScanPanel.Controls.Add(Me.Label8)
        Me.returnToBoxScanPanel.Location = New System.Drawing.Point(84, 308)
        Me.returnToBoxScanPanel.MinimumSize = New System.Drawing.Size(637, 172)
        Me.returnToBoxScanPanel.Name = "returnToBoxScanPanel"
        Me.returnToBoxScanPanel.Size = New System.Drawing.Size(637, 172)
        Me.returnToBoxScanPanel.TabIndex = 23
        Me.returnToBoxScanPanel.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(102, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(529, 32)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Returning To Box Initialization Screen..."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'returnBoxScannerTimeOut
        '
        Me.returnBoxScannerTimeOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.returnBoxScannerTimeOut.Location = New System.Drawing.Point(435, 135)
        Me.returnBoxScannerTimeOut.Name = "returnBoxScannerTimeOut"
        Me.returnBoxScannerTimeOut.Size = New System.Drawing.Size(191, 23)
        Me.returnBoxScannerTimeOut.TabIndex = 1
        Me.returnBoxScannerTimeOut.Text = "In 15 seconds"
        Me.returnBoxScannerTimeOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'returnBoxScanner_GoNow
        '
        Me.returnBoxScanner_GoNow.Location = New System.Drawing.Point(101, 135)
        Me.returnBoxScanner_GoNow.Name = "returnBoxScanner_GoNow"
        Me.returnBoxScanner_GoNow.Size = New System.Drawing.Size(103, 23)
        Me.returnBoxScanner_GoNow.TabIndex = 2
        Me.returnBoxScanner_GoNow.Text = "Okay"
        Me.returnBoxScanner_GoNow.UseVisualStyleBackColor = True
        '
        'returnBoxScanner_Cancel
        '
        Me.returnBoxScanner_Cancel.Location = New System.Drawing.Point(210, 135)
        Me.returnBoxScanner_Cancel.Name = "returnBoxScanner_Cancel"
        Me.returnBoxScanner_Cancel.Size = New System.Drawing.Size(103, 23)
        Me.returnBoxScanner_Cancel.TabIndex = 3
        Me.returnBoxScanner_Cancel.Text = "Cancel"
        Me.returnBoxScanner_Cancel.UseVisualStyleBackColor = True
        '
        'returnBoxScannerProgressBar
        '
        Me.returnBoxScannerProgressBar.Location = New System.Drawing.Point(103, 103)
        Me.returnBoxScannerProgressBar.Name = "returnBoxScannerProgressBar"
        Me.returnBoxScannerProgressBar.Size = New System.Drawing.Size(521, 15)
        Me.returnBoxScannerProgressBar.TabIndex = 4
        '
        'returnToBoxScanTimer
        '
        Me.returnToBoxScanTimer.Interval = 1000
        '
        'toggleBoxOrDoc
        '
        Me.toggleBoxOrDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toggleBoxOrDoc.LinkColor = System.Drawing.Color.Blue
        Me.toggleBoxOrDoc.Location = New System.Drawing.Point(9, 50)
        Me.toggleBoxOrDoc.Name = "toggleBoxOrDoc"
        Me.toggleBoxOrDoc.Size = New System.Drawing.Size(92, 12)
        Me.toggleBoxOrDoc.TabIndex = 24
        Me.toggleBoxOrDoc.TabStop = True
        Me.toggleBoxOrDoc.Text = "Box / Document"
        Me.toggleBoxOrDoc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'boxScanDoPrintNowPanel
        '
        Me.boxScanDoPrintNowPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.boxScanDoPrintNowPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.GroupBox4)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.boxScanCurBoxIDLabel)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.Label14)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.Label13)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.Label12)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.GroupBox2)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.boxScanDoPrintNow_Cancel)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.boxScanDoPrintNow_YesNow)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.Label10)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.Label11)
        Me.boxScanDoPrintNowPanel.Controls.Add(Me.Panel3)
        Me.boxScanDoPrintNowPanel.Location = New System.Drawing.Point(84, 308)
        Me.boxScanDoPrintNowPanel.MinimumSize = New System.Drawing.Size(637, 172)
        Me.boxScanDoPrintNowPanel.Name = "boxScanDoPrintNowPanel"
        Me.boxScanDoPrintNowPanel.Size = New System.Drawing.Size(637, 172)
        Me.boxScanDoPrintNowPanel.TabIndex = 25
        Me.boxScanDoPrintNowPanel.Visible = False
        '
        'boxScanDoPrintNow_Cancel
        '
        Me.boxScanDoPrintNow_Cancel.Location = New System.Drawing.Point(210, 137)
        Me.boxScanDoPrintNow_Cancel.Name = "boxScanDoPrintNow_Cancel"
        Me.boxScanDoPrintNow_Cancel.Size = New System.Drawing.Size(103, 24)
        Me.boxScanDoPrintNow_Cancel.TabIndex = 3
        Me.boxScanDoPrintNow_Cancel.Text = "No"
        Me.boxScanDoPrintNow_Cancel.UseVisualStyleBackColor = True
        '
        'boxScanDoPrintNow_YesNow
        '
        Me.boxScanDoPrintNow_YesNow.Location = New System.Drawing.Point(101, 137)
        Me.boxScanDoPrintNow_YesNow.Name = "boxScanDoPrintNow_YesNow"
        Me.boxScanDoPrintNow_YesNow.Size = New System.Drawing.Size(103, 24)
        Me.boxScanDoPrintNow_YesNow.TabIndex = 2
        Me.boxScanDoPrintNow_YesNow.Text = "Yes"
        Me.boxScanDoPrintNow_YesNow.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(101, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(507, 18)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Would you like to print the default set of labels for this box now?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(97, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(216, 31)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Printing Labels"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Location = New System.Drawing.Point(101, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(525, 2)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(93, 170)
        Me.Panel3.TabIndex = 21
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(91, -10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(2, 182)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(115, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(507, 18)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "- 2 Pages of Labels"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(115, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(507, 18)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "- 160 Total Labels (80 Unique)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(115, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(507, 18)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "- Document #'s from 1 to 80"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'boxScanCurBoxIDLabel
        '
        Me.boxScanCurBoxIDLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxScanCurBoxIDLabel.Location = New System.Drawing.Point(406, 5)
        Me.boxScanCurBoxIDLabel.Name = "boxScanCurBoxIDLabel"
        Me.boxScanCurBoxIDLabel.Size = New System.Drawing.Size(216, 31)
        Me.boxScanCurBoxIDLabel.TabIndex = 25
        Me.boxScanCurBoxIDLabel.Text = "Box #0"
        Me.boxScanCurBoxIDLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Location = New System.Drawing.Point(101, 37)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(525, 2)
        Me.GroupBox4.TabIndex = 26
        Me.GroupBox4.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Panel4.Controls.Add(Me.GroupBox5)
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(93, 170)
        Me.Panel4.TabIndex = 22
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(91, -10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(2, 182)
        Me.GroupBox5.TabIndex = 21
        Me.GroupBox5.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Location = New System.Drawing.Point(101, 127)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(525, 2)
        Me.GroupBox6.TabIndex = 23
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Location = New System.Drawing.Point(102, 43)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(525, 2)
        Me.GroupBox7.TabIndex = 24
        Me.GroupBox7.TabStop = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(104, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(507, 37)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "The system will now automatically take you back to the box initialization screen t" & _
            "o scan another box..."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = My.Resources.Resources.Printer_Check
        Me.PictureBox4.Location = New System.Drawing.Point(10, 12)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(72, 72)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 19
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = My.Resources.Resources.Barcode_Progress
        Me.PictureBox3.Location = New System.Drawing.Point(10, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(72, 72)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 19
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(12, 88)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(788, 766)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.Barcode_Scan
        Me.PictureBox2.Location = New System.Drawing.Point(617, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(72, 72)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        '
        'returnToBoxScanner
        '
        Me.returnToBoxScanner.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.returnToBoxScanner.Location = New System.Drawing.Point(9, 67)
        Me.returnToBoxScanner.Name = "returnToBoxScanner"
        Me.returnToBoxScanner.Size = New System.Drawing.Size(92, 12)
        Me.returnToBoxScanner.TabIndex = 26
        Me.returnToBoxScanner.TabStop = True
        Me.returnToBoxScanner.Text = "Return to Box Scan"
        Me.returnToBoxScanner.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mainBarcodeWorkspace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(812, 886)
        Me.Controls.Add(Me.returnToBoxScanner)
        Me.Controls.Add(Me.returnToBoxScanPanel)
        Me.Controls.Add(Me.boxScanDoPrintNowPanel)
        Me.Controls.Add(Me.toggleBoxOrDoc)
        Me.Controls.Add(Me.printingProgressBar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.YesEffecientLabel)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.NotEffecientLabel)
        Me.Controls.Add(Me.pageUsageLabel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.printConfigButton)
        Me.Controls.Add(Me.boxNumber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.printLabels)
        Me.Controls.Add(Me.GenerateLabelsButton)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bcEnd)
        Me.Controls.Add(Me.bcStart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 760)
        Me.Name = "mainBarcodeWorkspace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BRIDATOR Barcode Generation System"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.returnToBoxScanPanel.ResumeLayout(False)
        Me.boxScanDoPrintNowPanel.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bcStart As System.Windows.Forms.TextBox
    Friend WithEvents bcEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GenerateLabelsButton As System.Windows.Forms.Button
    Friend WithEvents printLabels As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents boxNumber As System.Windows.Forms.TextBox
    Friend WithEvents printConfigButton As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pageUsageLabel As System.Windows.Forms.Label
    Friend WithEvents NotEffecientLabel As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents YesEffecientLabel As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip_StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents printingProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents returnToBoxScanPanel As System.Windows.Forms.Panel
    Friend WithEvents returnBoxScannerProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents returnBoxScanner_Cancel As System.Windows.Forms.Button
    Friend WithEvents returnBoxScanner_GoNow As System.Windows.Forms.Button
    Friend WithEvents returnBoxScannerTimeOut As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents returnToBoxScanTimer As System.Windows.Forms.Timer
    Friend WithEvents toggleBoxOrDoc As System.Windows.Forms.LinkLabel
    Friend WithEvents boxScanDoPrintNowPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents boxScanDoPrintNow_Cancel As System.Windows.Forms.Button
    Friend WithEvents boxScanDoPrintNow_YesNow As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents boxScanCurBoxIDLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents returnToBoxScanner As System.Windows.Forms.LinkLabel

End Class
