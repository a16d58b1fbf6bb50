Partial Class ControlGUI
    Inherits System.Windows.Forms.UserControl
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlGUI))
        Me.cmdTeachTip = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me._cmdTeachTip_2 = New System.Windows.Forms.Button
        Me._cmdTeachTip_3 = New System.Windows.Forms.Button
        Me.cmdTaughtPos = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me._cmdTaughtPos_0 = New System.Windows.Forms.Button
        Me._cmdTaughtPos_1 = New System.Windows.Forms.Button
        Me._cmdTaughtPos_2 = New System.Windows.Forms.Button
        Me._cmdTaughtPos_3 = New System.Windows.Forms.Button
        Me._cmdTaughtPos_4 = New System.Windows.Forms.Button
        Me.lblCautionMessage = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblTeachingHead = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me._lblTeachingHead_0 = New System.Windows.Forms.Label
        Me.lblInstruction4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cmdRecord = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me._cmdRecord_0 = New System.Windows.Forms.Button
        Me._cmdRecord_1 = New System.Windows.Forms.Button
        Me._cmdRecord_2 = New System.Windows.Forms.Button
        Me._cmdRecord_3 = New System.Windows.Forms.Button
        Me._cmdRecord_4 = New System.Windows.Forms.Button
        Me.cmbDeckPushDir = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me._cmbDeckPushDir_0 = New System.Windows.Forms.ComboBox
        Me._cmbDeckPushDir_1 = New System.Windows.Forms.ComboBox
        Me.TipHeightFrame = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me._TipHeightFrame_1 = New System.Windows.Forms.GroupBox
        Me.cmdConnectUSB = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me._cmdConnectUSB_0 = New System.Windows.Forms.Button
        Me._cmdConnectUSB_1 = New System.Windows.Forms.Button
        Me._cmdConnectUSB_2 = New System.Windows.Forms.Button
        Me._cmdConnectUSB_3 = New System.Windows.Forms.Button
        Me._cmdConnectUSB_4 = New System.Windows.Forms.Button
        Me.cmdConnect = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me._cmdConnect_0 = New System.Windows.Forms.Button
        Me._cmdConnect_1 = New System.Windows.Forms.Button
        Me._cmdConnect_2 = New System.Windows.Forms.Button
        Me._cmdConnect_3 = New System.Windows.Forms.Button
        Me._cmdConnect_4 = New System.Windows.Forms.Button
        Me.txtX = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me._txtX_0 = New System.Windows.Forms.TextBox
        Me._txtX_1 = New System.Windows.Forms.TextBox
        Me._txtX_2 = New System.Windows.Forms.TextBox
        Me._txtX_3 = New System.Windows.Forms.TextBox
        Me._txtX_4 = New System.Windows.Forms.TextBox
        Me.txtTeachTip = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me._txtTeachTip_2 = New System.Windows.Forms.TextBox
        Me._txtTeachTip_3 = New System.Windows.Forms.TextBox
        Me.txtY = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me._txtY_0 = New System.Windows.Forms.TextBox
        Me._txtY_1 = New System.Windows.Forms.TextBox
        Me._txtY_2 = New System.Windows.Forms.TextBox
        Me._txtY_3 = New System.Windows.Forms.TextBox
        Me._txtY_4 = New System.Windows.Forms.TextBox
        Me.ucLayout = New ucLayoutArray(Me.components)
        Me._ucLayout_0 = New MileVia.Maestro.DeckLayoutUI.ucLayout
        Me._ucLayout_1 = New MileVia.Maestro.DeckLayoutUI.ucLayout
        Me._ucLayout_2 = New MileVia.Maestro.DeckLayoutUI.ucLayout
        Me._ucLayout_3 = New MileVia.Maestro.DeckLayoutUI.ucLayout
        Me.txtZ = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me._txtZ_0 = New System.Windows.Forms.TextBox
        Me._txtZ_1 = New System.Windows.Forms.TextBox
        Me._txtZ_2 = New System.Windows.Forms.TextBox
        Me._txtZ_3 = New System.Windows.Forms.TextBox
        Me._txtZ_4 = New System.Windows.Forms.TextBox
        Me.txtChoiceDesc = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me._txtChoiceDesc_0 = New System.Windows.Forms.TextBox
        Me._txtChoiceDesc_1 = New System.Windows.Forms.TextBox
        Me.lblY = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblX = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblZ = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lvlY = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lstChoices = New Microsoft.VisualBasic.Compatibility.VB6.ListBoxArray(Me.components)
        Me._lstChoices_0 = New System.Windows.Forms.ListBox
        Me._lstChoices_1 = New System.Windows.Forms.ListBox
        Me.FrameTeachTip = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me._FrameTeachTip_2 = New System.Windows.Forms.GroupBox
        Me._FrameTeachTip_3 = New System.Windows.Forms.GroupBox
        Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.frmJog = New System.Windows.Forms.GroupBox
        Me.Jog = New MileVia.Maestro.JogGantryControl.GantryJogControl
        Me.TabControlMain = New System.Windows.Forms.TabControl
        Me.TabPageReferenceLoc = New System.Windows.Forms.TabPage
        Me.cmbTeachHead = New System.Windows.Forms.ComboBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._lblX_0 = New System.Windows.Forms.Label
        Me._lblY_0 = New System.Windows.Forms.Label
        Me._lblZ_0 = New System.Windows.Forms.Label
        Me.txtDeckRefLocDesc = New System.Windows.Forms.TextBox
        Me._lblCautionMessage_0 = New System.Windows.Forms.Label
        Me._Label3_0 = New System.Windows.Forms.Label
        Me.TabPageDeckLoc = New System.Windows.Forms.TabPage
        Me.txtDeckLocDesc = New System.Windows.Forms.TextBox
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.lblTeachDevice = New System.Windows.Forms.Label
        Me.chkSpecialLocation = New System.Windows.Forms.CheckBox
        Me.cmbSpecialLocation = New System.Windows.Forms.ComboBox
        Me.lblSpecialLocations = New System.Windows.Forms.Label
        Me._lblCautionMessage_1 = New System.Windows.Forms.Label
        Me._Label3_1 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._lblX_1 = New System.Windows.Forms.Label
        Me._lvlY_1 = New System.Windows.Forms.Label
        Me._lblZ_1 = New System.Windows.Forms.Label
        Me.TabPageDevices = New System.Windows.Forms.TabPage
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me._lblZ_2 = New System.Windows.Forms.Label
        Me._lblY_2 = New System.Windows.Forms.Label
        Me._lblX_2 = New System.Windows.Forms.Label
        Me._lblCautionMessage_2 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me.TabPageArrays = New System.Windows.Forms.TabPage
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me._lblZ_3 = New System.Windows.Forms.Label
        Me._lblY_3 = New System.Windows.Forms.Label
        Me._lblX_3 = New System.Windows.Forms.Label
        Me._lblCautionMessage_3 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me.TabPagePointSeq = New System.Windows.Forms.TabPage
        Me.Frame8 = New System.Windows.Forms.GroupBox
        Me.cmdUp = New System.Windows.Forms.Button
        Me.lstPoints = New System.Windows.Forms.ListBox
        Me.cmdDown = New System.Windows.Forms.Button
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.cmdTest = New System.Windows.Forms.Button
        Me.cmdDeletePoint = New System.Windows.Forms.Button
        Me.cmdAddPoint = New System.Windows.Forms.Button
        Me.txtSpeed = New System.Windows.Forms.TextBox
        Me.lblSpeed = New System.Windows.Forms.Label
        Me._lblX_4 = New System.Windows.Forms.Label
        Me._lblY_4 = New System.Windows.Forms.Label
        Me._lblZ_4 = New System.Windows.Forms.Label
        Me.lblHeadings = New System.Windows.Forms.Label
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.cmdCopyPaste = New System.Windows.Forms.Button
        Me.cmdDeletePointSeq = New System.Windows.Forms.Button
        Me.cmdAddPointSeq = New System.Windows.Forms.Button
        Me.txtPointSeqDesc = New System.Windows.Forms.TextBox
        Me.lstAvailPointSeqs = New System.Windows.Forms.ListBox
        Me._Label1_4 = New System.Windows.Forms.Label
        Me.TabPageXYZLimits = New System.Windows.Forms.TabPage
        Me.cmdRecordLimit = New System.Windows.Forms.Button
        Me.optZMin = New System.Windows.Forms.RadioButton
        Me.optZMax = New System.Windows.Forms.RadioButton
        Me.optYMin = New System.Windows.Forms.RadioButton
        Me.optYMax = New System.Windows.Forms.RadioButton
        Me.optXMin = New System.Windows.Forms.RadioButton
        Me.optXMax = New System.Windows.Forms.RadioButton
        Me.txtZMin = New System.Windows.Forms.TextBox
        Me.txtZMax = New System.Windows.Forms.TextBox
        Me.txtYMin = New System.Windows.Forms.TextBox
        Me.txtYMax = New System.Windows.Forms.TextBox
        Me.txtXMin = New System.Windows.Forms.TextBox
        Me.txtXMax = New System.Windows.Forms.TextBox
        Me._lblInstruction4_1 = New System.Windows.Forms.Label
        Me.lblInstruction2 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.lblInstruction6 = New System.Windows.Forms.Label
        Me.lblInstruction5 = New System.Windows.Forms.Label
        Me._lblInstruction4_0 = New System.Windows.Forms.Label
        Me.lblInstruction3 = New System.Windows.Forms.Label
        Me.lblInstruction1 = New System.Windows.Forms.Label
        Me.lblInstructionsHeading = New System.Windows.Forms.Label
        Me.lblZMinUnits = New System.Windows.Forms.Label
        Me.lblZMin = New System.Windows.Forms.Label
        Me.lblZMaxUnits = New System.Windows.Forms.Label
        Me.lblZMax = New System.Windows.Forms.Label
        Me.lblYMinUnits = New System.Windows.Forms.Label
        Me.lblYMin = New System.Windows.Forms.Label
        Me.lblYMaxUnits = New System.Windows.Forms.Label
        Me.lblYMax = New System.Windows.Forms.Label
        Me.lblXMinUnits = New System.Windows.Forms.Label
        Me.lblXMin = New System.Windows.Forms.Label
        Me.lblXMaxUnits = New System.Windows.Forms.Label
        Me.lblXMax = New System.Windows.Forms.Label
        Me.gbSpecialLocation = New System.Windows.Forms.GroupBox
        CType(Me.cmdTeachTip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdTaughtPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCautionMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTeachingHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInstruction4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDeckPushDir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipHeightFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdConnectUSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdConnect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTeachTip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChoiceDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvlY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstChoices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrameTeachTip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._FrameTeachTip_2.SuspendLayout()
        Me._FrameTeachTip_3.SuspendLayout()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmJog.SuspendLayout()
        Me.TabControlMain.SuspendLayout()
        Me.TabPageReferenceLoc.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.TabPageDeckLoc.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.TabPageDevices.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.TabPageArrays.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.TabPagePointSeq.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.TabPageXYZLimits.SuspendLayout()
        Me.gbSpecialLocation.SuspendLayout()
        Me.SuspendLayout()
        '
        '_cmdTeachTip_2
        '
        Me._cmdTeachTip_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTeachTip_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTeachTip_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdTeachTip_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTeachTip.SetIndex(Me._cmdTeachTip_2, CType(2, Short))
        Me._cmdTeachTip_2.Location = New System.Drawing.Point(100, 14)
        Me._cmdTeachTip_2.Name = "_cmdTeachTip_2"
        Me._cmdTeachTip_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTeachTip_2.Size = New System.Drawing.Size(70, 52)
        Me._cmdTeachTip_2.TabIndex = 23
        Me._cmdTeachTip_2.Text = "Record Teach Tip Height"
        Me._cmdTeachTip_2.UseVisualStyleBackColor = False
        Me._cmdTeachTip_2.Visible = False
        '
        '_cmdTeachTip_3
        '
        Me._cmdTeachTip_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTeachTip_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTeachTip_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdTeachTip_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTeachTip.SetIndex(Me._cmdTeachTip_3, CType(3, Short))
        Me._cmdTeachTip_3.Location = New System.Drawing.Point(120, 12)
        Me._cmdTeachTip_3.Name = "_cmdTeachTip_3"
        Me._cmdTeachTip_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTeachTip_3.Size = New System.Drawing.Size(69, 55)
        Me._cmdTeachTip_3.TabIndex = 34
        Me._cmdTeachTip_3.Text = "Record Teach Tip Height"
        Me._cmdTeachTip_3.UseVisualStyleBackColor = False
        Me._cmdTeachTip_3.Visible = False
        '
        '_cmdTaughtPos_0
        '
        Me._cmdTaughtPos_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTaughtPos_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTaughtPos_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdTaughtPos_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTaughtPos_0.Image = CType(resources.GetObject("_cmdTaughtPos_0.Image"), System.Drawing.Image)
        Me.cmdTaughtPos.SetIndex(Me._cmdTaughtPos_0, CType(0, Short))
        Me._cmdTaughtPos_0.Location = New System.Drawing.Point(499, 303)
        Me._cmdTaughtPos_0.Name = "_cmdTaughtPos_0"
        Me._cmdTaughtPos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTaughtPos_0.Size = New System.Drawing.Size(57, 54)
        Me._cmdTaughtPos_0.TabIndex = 151
        Me._cmdTaughtPos_0.Text = "Set XYZ in Jog"
        Me._cmdTaughtPos_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdTaughtPos_0.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._cmdTaughtPos_0.UseVisualStyleBackColor = False
        '
        '_cmdTaughtPos_1
        '
        Me._cmdTaughtPos_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTaughtPos_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTaughtPos_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdTaughtPos_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTaughtPos_1.Image = CType(resources.GetObject("_cmdTaughtPos_1.Image"), System.Drawing.Image)
        Me._cmdTaughtPos_1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdTaughtPos.SetIndex(Me._cmdTaughtPos_1, CType(1, Short))
        Me._cmdTaughtPos_1.Location = New System.Drawing.Point(499, 301)
        Me._cmdTaughtPos_1.Name = "_cmdTaughtPos_1"
        Me._cmdTaughtPos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTaughtPos_1.Size = New System.Drawing.Size(57, 54)
        Me._cmdTaughtPos_1.TabIndex = 152
        Me._cmdTaughtPos_1.Text = "Set XYZ in Jog"
        Me._cmdTaughtPos_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdTaughtPos_1.UseVisualStyleBackColor = False
        '
        '_cmdTaughtPos_2
        '
        Me._cmdTaughtPos_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTaughtPos_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTaughtPos_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdTaughtPos_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTaughtPos_2.Image = CType(resources.GetObject("_cmdTaughtPos_2.Image"), System.Drawing.Image)
        Me._cmdTaughtPos_2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdTaughtPos.SetIndex(Me._cmdTaughtPos_2, CType(2, Short))
        Me._cmdTaughtPos_2.Location = New System.Drawing.Point(499, 303)
        Me._cmdTaughtPos_2.Name = "_cmdTaughtPos_2"
        Me._cmdTaughtPos_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTaughtPos_2.Size = New System.Drawing.Size(57, 54)
        Me._cmdTaughtPos_2.TabIndex = 152
        Me._cmdTaughtPos_2.Text = "Set XYZ in Jog"
        Me._cmdTaughtPos_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdTaughtPos_2.UseVisualStyleBackColor = False
        '
        '_cmdTaughtPos_3
        '
        Me._cmdTaughtPos_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTaughtPos_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTaughtPos_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdTaughtPos_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTaughtPos_3.Image = CType(resources.GetObject("_cmdTaughtPos_3.Image"), System.Drawing.Image)
        Me._cmdTaughtPos_3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdTaughtPos.SetIndex(Me._cmdTaughtPos_3, CType(3, Short))
        Me._cmdTaughtPos_3.Location = New System.Drawing.Point(499, 306)
        Me._cmdTaughtPos_3.Name = "_cmdTaughtPos_3"
        Me._cmdTaughtPos_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTaughtPos_3.Size = New System.Drawing.Size(57, 54)
        Me._cmdTaughtPos_3.TabIndex = 153
        Me._cmdTaughtPos_3.Text = "Set XYZ in Jog"
        Me._cmdTaughtPos_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdTaughtPos_3.UseVisualStyleBackColor = False
        '
        '_cmdTaughtPos_4
        '
        Me._cmdTaughtPos_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTaughtPos_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTaughtPos_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdTaughtPos_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTaughtPos_4.Image = CType(resources.GetObject("_cmdTaughtPos_4.Image"), System.Drawing.Image)
        Me._cmdTaughtPos_4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdTaughtPos.SetIndex(Me._cmdTaughtPos_4, CType(4, Short))
        Me._cmdTaughtPos_4.Location = New System.Drawing.Point(458, 289)
        Me._cmdTaughtPos_4.Name = "_cmdTaughtPos_4"
        Me._cmdTaughtPos_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTaughtPos_4.Size = New System.Drawing.Size(57, 54)
        Me._cmdTaughtPos_4.TabIndex = 149
        Me._cmdTaughtPos_4.Text = "Set XYZ in Jog"
        Me._cmdTaughtPos_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdTaughtPos_4.UseVisualStyleBackColor = False
        Me._cmdTaughtPos_4.Visible = False
        '
        '_lblTeachingHead_0
        '
        Me._lblTeachingHead_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblTeachingHead_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTeachingHead_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTeachingHead_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTeachingHead.SetIndex(Me._lblTeachingHead_0, CType(0, Short))
        Me._lblTeachingHead_0.Location = New System.Drawing.Point(23, 148)
        Me._lblTeachingHead_0.Name = "_lblTeachingHead_0"
        Me._lblTeachingHead_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTeachingHead_0.Size = New System.Drawing.Size(105, 29)
        Me._lblTeachingHead_0.TabIndex = 155
        Me._lblTeachingHead_0.Text = "Head used to teach Reference Location:"
        '
        '_cmdRecord_0
        '
        Me._cmdRecord_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRecord_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRecord_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRecord_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecord.SetIndex(Me._cmdRecord_0, CType(0, Short))
        Me._cmdRecord_0.Location = New System.Drawing.Point(208, 14)
        Me._cmdRecord_0.Name = "_cmdRecord_0"
        Me._cmdRecord_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRecord_0.Size = New System.Drawing.Size(57, 49)
        Me._cmdRecord_0.TabIndex = 5
        Me._cmdRecord_0.Text = "Record XYZ"
        Me._cmdRecord_0.UseVisualStyleBackColor = False
        '
        '_cmdRecord_1
        '
        Me._cmdRecord_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRecord_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRecord_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRecord_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecord.SetIndex(Me._cmdRecord_1, CType(1, Short))
        Me._cmdRecord_1.Location = New System.Drawing.Point(208, 16)
        Me._cmdRecord_1.Name = "_cmdRecord_1"
        Me._cmdRecord_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRecord_1.Size = New System.Drawing.Size(57, 49)
        Me._cmdRecord_1.TabIndex = 14
        Me._cmdRecord_1.Text = "Record XYZ"
        Me._cmdRecord_1.UseVisualStyleBackColor = False
        '
        '_cmdRecord_2
        '
        Me._cmdRecord_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRecord_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRecord_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRecord_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecord.SetIndex(Me._cmdRecord_2, CType(2, Short))
        Me._cmdRecord_2.Location = New System.Drawing.Point(224, 16)
        Me._cmdRecord_2.Name = "_cmdRecord_2"
        Me._cmdRecord_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRecord_2.Size = New System.Drawing.Size(57, 49)
        Me._cmdRecord_2.TabIndex = 26
        Me._cmdRecord_2.Text = "Record XYZ"
        Me._cmdRecord_2.UseVisualStyleBackColor = False
        '
        '_cmdRecord_3
        '
        Me._cmdRecord_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRecord_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRecord_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRecord_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecord.SetIndex(Me._cmdRecord_3, CType(3, Short))
        Me._cmdRecord_3.Location = New System.Drawing.Point(224, 16)
        Me._cmdRecord_3.Name = "_cmdRecord_3"
        Me._cmdRecord_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRecord_3.Size = New System.Drawing.Size(57, 49)
        Me._cmdRecord_3.TabIndex = 38
        Me._cmdRecord_3.Text = "Record XYZ"
        Me._cmdRecord_3.UseVisualStyleBackColor = False
        '
        '_cmdRecord_4
        '
        Me._cmdRecord_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdRecord_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdRecord_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdRecord_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecord.SetIndex(Me._cmdRecord_4, CType(4, Short))
        Me._cmdRecord_4.Location = New System.Drawing.Point(280, 16)
        Me._cmdRecord_4.Name = "_cmdRecord_4"
        Me._cmdRecord_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdRecord_4.Size = New System.Drawing.Size(57, 49)
        Me._cmdRecord_4.TabIndex = 54
        Me._cmdRecord_4.Text = "Record XYZ"
        Me._cmdRecord_4.UseVisualStyleBackColor = False
        '
        '_cmbDeckPushDir_0
        '
        Me._cmbDeckPushDir_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDeckPushDir_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDeckPushDir_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDeckPushDir_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDeckPushDir_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDeckPushDir.SetIndex(Me._cmbDeckPushDir_0, CType(0, Short))
        Me._cmbDeckPushDir_0.Items.AddRange(New Object() {"Upper Left (A1)", "Upper Right (A24)", "Lower Left (B1)", "Lower Right (B24)"})
        Me._cmbDeckPushDir_0.Location = New System.Drawing.Point(239, 292)
        Me._cmbDeckPushDir_0.Name = "_cmbDeckPushDir_0"
        Me._cmbDeckPushDir_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDeckPushDir_0.Size = New System.Drawing.Size(113, 22)
        Me._cmbDeckPushDir_0.TabIndex = 148
        '
        '_cmbDeckPushDir_1
        '
        Me._cmbDeckPushDir_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDeckPushDir_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDeckPushDir_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDeckPushDir_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDeckPushDir_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDeckPushDir.SetIndex(Me._cmbDeckPushDir_1, CType(1, Short))
        Me._cmbDeckPushDir_1.Items.AddRange(New Object() {"Upper Left (A1)", "Upper Right (A24)", "Lower Left (B1)", "Lower Right (B24)"})
        Me._cmbDeckPushDir_1.Location = New System.Drawing.Point(235, 301)
        Me._cmbDeckPushDir_1.Name = "_cmbDeckPushDir_1"
        Me._cmbDeckPushDir_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDeckPushDir_1.Size = New System.Drawing.Size(113, 22)
        Me._cmbDeckPushDir_1.TabIndex = 151
        '
        '_TipHeightFrame_1
        '
        Me._TipHeightFrame_1.BackColor = System.Drawing.SystemColors.Control
        Me._TipHeightFrame_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._TipHeightFrame_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TipHeightFrame.SetIndex(Me._TipHeightFrame_1, CType(1, Short))
        Me._TipHeightFrame_1.Location = New System.Drawing.Point(197, 274)
        Me._TipHeightFrame_1.Name = "_TipHeightFrame_1"
        Me._TipHeightFrame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TipHeightFrame_1.Size = New System.Drawing.Size(161, 57)
        Me._TipHeightFrame_1.TabIndex = 133
        Me._TipHeightFrame_1.TabStop = False
        Me._TipHeightFrame_1.Text = "Tip Height used for teaching:"
        Me._TipHeightFrame_1.Visible = False
        '
        '_cmdConnectUSB_0
        '
        Me._cmdConnectUSB_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnectUSB_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnectUSB_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnectUSB_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnectUSB_0.Image = CType(resources.GetObject("_cmdConnectUSB_0.Image"), System.Drawing.Image)
        Me.cmdConnectUSB.SetIndex(Me._cmdConnectUSB_0, CType(0, Short))
        Me._cmdConnectUSB_0.Location = New System.Drawing.Point(495, 164)
        Me._cmdConnectUSB_0.Name = "_cmdConnectUSB_0"
        Me._cmdConnectUSB_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnectUSB_0.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnectUSB_0.TabIndex = 150
        Me._cmdConnectUSB_0.Text = "Connect USB"
        Me._cmdConnectUSB_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnectUSB_0.UseVisualStyleBackColor = False
        Me._cmdConnectUSB_0.Visible = False
        '
        '_cmdConnectUSB_1
        '
        Me._cmdConnectUSB_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnectUSB_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnectUSB_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnectUSB_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnectUSB_1.Image = CType(resources.GetObject("_cmdConnectUSB_1.Image"), System.Drawing.Image)
        Me.cmdConnectUSB.SetIndex(Me._cmdConnectUSB_1, CType(1, Short))
        Me._cmdConnectUSB_1.Location = New System.Drawing.Point(495, 173)
        Me._cmdConnectUSB_1.Name = "_cmdConnectUSB_1"
        Me._cmdConnectUSB_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnectUSB_1.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnectUSB_1.TabIndex = 159
        Me._cmdConnectUSB_1.Text = "Connect USB"
        Me._cmdConnectUSB_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnectUSB_1.UseVisualStyleBackColor = False
        Me._cmdConnectUSB_1.Visible = False
        '
        '_cmdConnectUSB_2
        '
        Me._cmdConnectUSB_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnectUSB_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnectUSB_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnectUSB_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnectUSB_2.Image = CType(resources.GetObject("_cmdConnectUSB_2.Image"), System.Drawing.Image)
        Me.cmdConnectUSB.SetIndex(Me._cmdConnectUSB_2, CType(2, Short))
        Me._cmdConnectUSB_2.Location = New System.Drawing.Point(491, 153)
        Me._cmdConnectUSB_2.Name = "_cmdConnectUSB_2"
        Me._cmdConnectUSB_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnectUSB_2.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnectUSB_2.TabIndex = 151
        Me._cmdConnectUSB_2.Text = "Connect USB"
        Me._cmdConnectUSB_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnectUSB_2.UseVisualStyleBackColor = False
        Me._cmdConnectUSB_2.Visible = False
        '
        '_cmdConnectUSB_3
        '
        Me._cmdConnectUSB_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnectUSB_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnectUSB_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnectUSB_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnectUSB_3.Image = CType(resources.GetObject("_cmdConnectUSB_3.Image"), System.Drawing.Image)
        Me.cmdConnectUSB.SetIndex(Me._cmdConnectUSB_3, CType(3, Short))
        Me._cmdConnectUSB_3.Location = New System.Drawing.Point(495, 153)
        Me._cmdConnectUSB_3.Name = "_cmdConnectUSB_3"
        Me._cmdConnectUSB_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnectUSB_3.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnectUSB_3.TabIndex = 152
        Me._cmdConnectUSB_3.Text = "Connect USB"
        Me._cmdConnectUSB_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnectUSB_3.UseVisualStyleBackColor = False
        Me._cmdConnectUSB_3.Visible = False
        '
        '_cmdConnectUSB_4
        '
        Me._cmdConnectUSB_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnectUSB_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnectUSB_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnectUSB_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnectUSB_4.Image = CType(resources.GetObject("_cmdConnectUSB_4.Image"), System.Drawing.Image)
        Me.cmdConnectUSB.SetIndex(Me._cmdConnectUSB_4, CType(4, Short))
        Me._cmdConnectUSB_4.Location = New System.Drawing.Point(288, 88)
        Me._cmdConnectUSB_4.Name = "_cmdConnectUSB_4"
        Me._cmdConnectUSB_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnectUSB_4.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnectUSB_4.TabIndex = 59
        Me._cmdConnectUSB_4.Text = "Connect USB"
        Me._cmdConnectUSB_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnectUSB_4.UseVisualStyleBackColor = False
        Me._cmdConnectUSB_4.Visible = False
        '
        '_cmdConnect_0
        '
        Me._cmdConnect_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnect_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnect_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnect_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnect_0.Image = CType(resources.GetObject("_cmdConnect_0.Image"), System.Drawing.Image)
        Me.cmdConnect.SetIndex(Me._cmdConnect_0, CType(0, Short))
        Me._cmdConnect_0.Location = New System.Drawing.Point(495, 108)
        Me._cmdConnect_0.Name = "_cmdConnect_0"
        Me._cmdConnect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnect_0.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnect_0.TabIndex = 149
        Me._cmdConnect_0.Text = "Connect"
        Me._cmdConnect_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnect_0.UseVisualStyleBackColor = False
        Me._cmdConnect_0.Visible = False
        '
        '_cmdConnect_1
        '
        Me._cmdConnect_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnect_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnect_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnect_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnect_1.Image = CType(resources.GetObject("_cmdConnect_1.Image"), System.Drawing.Image)
        Me.cmdConnect.SetIndex(Me._cmdConnect_1, CType(1, Short))
        Me._cmdConnect_1.Location = New System.Drawing.Point(495, 117)
        Me._cmdConnect_1.Name = "_cmdConnect_1"
        Me._cmdConnect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnect_1.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnect_1.TabIndex = 158
        Me._cmdConnect_1.Text = "Connect"
        Me._cmdConnect_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnect_1.UseVisualStyleBackColor = False
        Me._cmdConnect_1.Visible = False
        '
        '_cmdConnect_2
        '
        Me._cmdConnect_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnect_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnect_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnect_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnect_2.Image = CType(resources.GetObject("_cmdConnect_2.Image"), System.Drawing.Image)
        Me.cmdConnect.SetIndex(Me._cmdConnect_2, CType(2, Short))
        Me._cmdConnect_2.Location = New System.Drawing.Point(491, 97)
        Me._cmdConnect_2.Name = "_cmdConnect_2"
        Me._cmdConnect_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnect_2.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnect_2.TabIndex = 150
        Me._cmdConnect_2.Text = "Connect"
        Me._cmdConnect_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnect_2.UseVisualStyleBackColor = False
        Me._cmdConnect_2.Visible = False
        '
        '_cmdConnect_3
        '
        Me._cmdConnect_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnect_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnect_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnect_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnect_3.Image = CType(resources.GetObject("_cmdConnect_3.Image"), System.Drawing.Image)
        Me.cmdConnect.SetIndex(Me._cmdConnect_3, CType(3, Short))
        Me._cmdConnect_3.Location = New System.Drawing.Point(495, 97)
        Me._cmdConnect_3.Name = "_cmdConnect_3"
        Me._cmdConnect_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnect_3.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnect_3.TabIndex = 151
        Me._cmdConnect_3.Text = "Connect"
        Me._cmdConnect_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnect_3.UseVisualStyleBackColor = False
        Me._cmdConnect_3.Visible = False
        '
        '_cmdConnect_4
        '
        Me._cmdConnect_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdConnect_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdConnect_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdConnect_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdConnect_4.Image = CType(resources.GetObject("_cmdConnect_4.Image"), System.Drawing.Image)
        Me.cmdConnect.SetIndex(Me._cmdConnect_4, CType(4, Short))
        Me._cmdConnect_4.Location = New System.Drawing.Point(288, 32)
        Me._cmdConnect_4.Name = "_cmdConnect_4"
        Me._cmdConnect_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdConnect_4.Size = New System.Drawing.Size(57, 49)
        Me._cmdConnect_4.TabIndex = 58
        Me._cmdConnect_4.Text = "Connect"
        Me._cmdConnect_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._cmdConnect_4.UseVisualStyleBackColor = False
        Me._cmdConnect_4.Visible = False
        '
        '_txtX_0
        '
        Me._txtX_0.AcceptsReturn = True
        Me._txtX_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtX_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtX_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtX_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtX.SetIndex(Me._txtX_0, CType(0, Short))
        Me._txtX_0.Location = New System.Drawing.Point(20, 30)
        Me._txtX_0.MaxLength = 0
        Me._txtX_0.Name = "_txtX_0"
        Me._txtX_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtX_0.Size = New System.Drawing.Size(41, 20)
        Me._txtX_0.TabIndex = 2
        Me._txtX_0.Text = "0"
        Me._txtX_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtX_1
        '
        Me._txtX_1.AcceptsReturn = True
        Me._txtX_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtX_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtX_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtX.SetIndex(Me._txtX_1, CType(1, Short))
        Me._txtX_1.Location = New System.Drawing.Point(24, 32)
        Me._txtX_1.MaxLength = 0
        Me._txtX_1.Name = "_txtX_1"
        Me._txtX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtX_1.Size = New System.Drawing.Size(41, 20)
        Me._txtX_1.TabIndex = 11
        Me._txtX_1.Text = "0"
        Me._txtX_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtX_2
        '
        Me._txtX_2.AcceptsReturn = True
        Me._txtX_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtX_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtX_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtX_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtX.SetIndex(Me._txtX_2, CType(2, Short))
        Me._txtX_2.Location = New System.Drawing.Point(24, 32)
        Me._txtX_2.MaxLength = 0
        Me._txtX_2.Name = "_txtX_2"
        Me._txtX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtX_2.Size = New System.Drawing.Size(41, 20)
        Me._txtX_2.TabIndex = 24
        Me._txtX_2.Text = "0"
        Me._txtX_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtX_3
        '
        Me._txtX_3.AcceptsReturn = True
        Me._txtX_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtX_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtX_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtX_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtX.SetIndex(Me._txtX_3, CType(3, Short))
        Me._txtX_3.Location = New System.Drawing.Point(24, 32)
        Me._txtX_3.MaxLength = 0
        Me._txtX_3.Name = "_txtX_3"
        Me._txtX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtX_3.Size = New System.Drawing.Size(41, 20)
        Me._txtX_3.TabIndex = 35
        Me._txtX_3.Text = "0"
        Me._txtX_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtX_4
        '
        Me._txtX_4.AcceptsReturn = True
        Me._txtX_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtX_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtX_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtX_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtX.SetIndex(Me._txtX_4, CType(4, Short))
        Me._txtX_4.Location = New System.Drawing.Point(24, 32)
        Me._txtX_4.MaxLength = 0
        Me._txtX_4.Name = "_txtX_4"
        Me._txtX_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtX_4.Size = New System.Drawing.Size(41, 20)
        Me._txtX_4.TabIndex = 50
        Me._txtX_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtTeachTip_2
        '
        Me._txtTeachTip_2.AcceptsReturn = True
        Me._txtTeachTip_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtTeachTip_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTeachTip_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTeachTip_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeachTip.SetIndex(Me._txtTeachTip_2, CType(2, Short))
        Me._txtTeachTip_2.Location = New System.Drawing.Point(8, 24)
        Me._txtTeachTip_2.MaxLength = 0
        Me._txtTeachTip_2.Name = "_txtTeachTip_2"
        Me._txtTeachTip_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTeachTip_2.Size = New System.Drawing.Size(41, 20)
        Me._txtTeachTip_2.TabIndex = 22
        Me._txtTeachTip_2.Text = "0"
        Me._txtTeachTip_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._txtTeachTip_2.Visible = False
        '
        '_txtTeachTip_3
        '
        Me._txtTeachTip_3.AcceptsReturn = True
        Me._txtTeachTip_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtTeachTip_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTeachTip_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTeachTip_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTeachTip.SetIndex(Me._txtTeachTip_3, CType(3, Short))
        Me._txtTeachTip_3.Location = New System.Drawing.Point(8, 24)
        Me._txtTeachTip_3.MaxLength = 0
        Me._txtTeachTip_3.Name = "_txtTeachTip_3"
        Me._txtTeachTip_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTeachTip_3.Size = New System.Drawing.Size(41, 20)
        Me._txtTeachTip_3.TabIndex = 33
        Me._txtTeachTip_3.Text = "0"
        Me._txtTeachTip_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._txtTeachTip_3.Visible = False
        '
        '_txtY_0
        '
        Me._txtY_0.AcceptsReturn = True
        Me._txtY_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtY_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtY_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtY_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtY.SetIndex(Me._txtY_0, CType(0, Short))
        Me._txtY_0.Location = New System.Drawing.Point(84, 30)
        Me._txtY_0.MaxLength = 0
        Me._txtY_0.Name = "_txtY_0"
        Me._txtY_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtY_0.Size = New System.Drawing.Size(41, 20)
        Me._txtY_0.TabIndex = 3
        Me._txtY_0.Text = "0"
        Me._txtY_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtY_1
        '
        Me._txtY_1.AcceptsReturn = True
        Me._txtY_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtY_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtY_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtY_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtY.SetIndex(Me._txtY_1, CType(1, Short))
        Me._txtY_1.Location = New System.Drawing.Point(88, 32)
        Me._txtY_1.MaxLength = 0
        Me._txtY_1.Name = "_txtY_1"
        Me._txtY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtY_1.Size = New System.Drawing.Size(41, 20)
        Me._txtY_1.TabIndex = 12
        Me._txtY_1.Text = "0"
        Me._txtY_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtY_2
        '
        Me._txtY_2.AcceptsReturn = True
        Me._txtY_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtY_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtY_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtY_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtY.SetIndex(Me._txtY_2, CType(2, Short))
        Me._txtY_2.Location = New System.Drawing.Point(96, 32)
        Me._txtY_2.MaxLength = 0
        Me._txtY_2.Name = "_txtY_2"
        Me._txtY_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtY_2.Size = New System.Drawing.Size(41, 20)
        Me._txtY_2.TabIndex = 29
        Me._txtY_2.Text = "0"
        Me._txtY_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtY_3
        '
        Me._txtY_3.AcceptsReturn = True
        Me._txtY_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtY_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtY_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtY_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtY.SetIndex(Me._txtY_3, CType(3, Short))
        Me._txtY_3.Location = New System.Drawing.Point(104, 32)
        Me._txtY_3.MaxLength = 0
        Me._txtY_3.Name = "_txtY_3"
        Me._txtY_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtY_3.Size = New System.Drawing.Size(41, 20)
        Me._txtY_3.TabIndex = 36
        Me._txtY_3.Text = "0"
        Me._txtY_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtY_4
        '
        Me._txtY_4.AcceptsReturn = True
        Me._txtY_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtY_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtY_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtY_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtY.SetIndex(Me._txtY_4, CType(4, Short))
        Me._txtY_4.Location = New System.Drawing.Point(88, 32)
        Me._txtY_4.MaxLength = 0
        Me._txtY_4.Name = "_txtY_4"
        Me._txtY_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtY_4.Size = New System.Drawing.Size(41, 20)
        Me._txtY_4.TabIndex = 51
        Me._txtY_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_ucLayout_0
        '
        Me._ucLayout_0.AllowEdit = False
        Me._ucLayout_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucLayout.SetIndex(Me._ucLayout_0, 0)
        Me._ucLayout_0.Location = New System.Drawing.Point(159, -4)
        Me._ucLayout_0.Name = "_ucLayout_0"
        Me._ucLayout_0.Platform = MileVia.Shared.DCCInterfaces.enumPlatformTypes.Maestro_HOC
        Me._ucLayout_0.ShowIncububatorDeck = False
        Me._ucLayout_0.ShowMDCReaderDeck = False
        Me._ucLayout_0.ShowPlateDetails = False
        Me._ucLayout_0.ShowTwister2Decks = False
        Me._ucLayout_0.Size = New System.Drawing.Size(253, 199)
        Me._ucLayout_0.TabIndex = 157
        '
        '_ucLayout_1
        '
        Me._ucLayout_1.AllowEdit = False
        Me._ucLayout_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucLayout.SetIndex(Me._ucLayout_1, 1)
        Me._ucLayout_1.Location = New System.Drawing.Point(155, 1)
        Me._ucLayout_1.Name = "_ucLayout_1"
        Me._ucLayout_1.Platform = MileVia.Shared.DCCInterfaces.enumPlatformTypes.Maestro_HOC
        Me._ucLayout_1.ShowIncububatorDeck = False
        Me._ucLayout_1.ShowMDCReaderDeck = False
        Me._ucLayout_1.ShowPlateDetails = False
        Me._ucLayout_1.ShowTwister2Decks = False
        Me._ucLayout_1.Size = New System.Drawing.Size(253, 207)
        Me._ucLayout_1.TabIndex = 163
        '
        '_ucLayout_2
        '
        Me._ucLayout_2.AllowEdit = False
        Me._ucLayout_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucLayout.SetIndex(Me._ucLayout_2, 2)
        Me._ucLayout_2.Location = New System.Drawing.Point(227, 1)
        Me._ucLayout_2.Name = "_ucLayout_2"
        Me._ucLayout_2.Platform = MileVia.Shared.DCCInterfaces.enumPlatformTypes.Maestro_HOC
        Me._ucLayout_2.ShowIncububatorDeck = False
        Me._ucLayout_2.ShowMDCReaderDeck = False
        Me._ucLayout_2.ShowPlateDetails = False
        Me._ucLayout_2.ShowTwister2Decks = False
        Me._ucLayout_2.Size = New System.Drawing.Size(258, 187)
        Me._ucLayout_2.TabIndex = 157
        '
        '_ucLayout_3
        '
        Me._ucLayout_3.AllowEdit = False
        Me._ucLayout_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucLayout.SetIndex(Me._ucLayout_3, 3)
        Me._ucLayout_3.Location = New System.Drawing.Point(231, 1)
        Me._ucLayout_3.Name = "_ucLayout_3"
        Me._ucLayout_3.Platform = MileVia.Shared.DCCInterfaces.enumPlatformTypes.Maestro_HOC
        Me._ucLayout_3.ShowIncububatorDeck = False
        Me._ucLayout_3.ShowMDCReaderDeck = False
        Me._ucLayout_3.ShowPlateDetails = False
        Me._ucLayout_3.ShowTwister2Decks = False
        Me._ucLayout_3.Size = New System.Drawing.Size(253, 215)
        Me._ucLayout_3.TabIndex = 158
        '
        '_txtZ_0
        '
        Me._txtZ_0.AcceptsReturn = True
        Me._txtZ_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtZ_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtZ_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtZ_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZ.SetIndex(Me._txtZ_0, CType(0, Short))
        Me._txtZ_0.Location = New System.Drawing.Point(148, 30)
        Me._txtZ_0.MaxLength = 0
        Me._txtZ_0.Name = "_txtZ_0"
        Me._txtZ_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtZ_0.Size = New System.Drawing.Size(41, 20)
        Me._txtZ_0.TabIndex = 4
        Me._txtZ_0.Text = "0"
        Me._txtZ_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtZ_1
        '
        Me._txtZ_1.AcceptsReturn = True
        Me._txtZ_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtZ_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtZ_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtZ_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZ.SetIndex(Me._txtZ_1, CType(1, Short))
        Me._txtZ_1.Location = New System.Drawing.Point(152, 32)
        Me._txtZ_1.MaxLength = 0
        Me._txtZ_1.Name = "_txtZ_1"
        Me._txtZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtZ_1.Size = New System.Drawing.Size(41, 20)
        Me._txtZ_1.TabIndex = 13
        Me._txtZ_1.Text = "0"
        Me._txtZ_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtZ_2
        '
        Me._txtZ_2.AcceptsReturn = True
        Me._txtZ_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtZ_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtZ_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtZ_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZ.SetIndex(Me._txtZ_2, CType(2, Short))
        Me._txtZ_2.Location = New System.Drawing.Point(168, 32)
        Me._txtZ_2.MaxLength = 0
        Me._txtZ_2.Name = "_txtZ_2"
        Me._txtZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtZ_2.Size = New System.Drawing.Size(41, 20)
        Me._txtZ_2.TabIndex = 25
        Me._txtZ_2.Text = "0"
        Me._txtZ_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtZ_3
        '
        Me._txtZ_3.AcceptsReturn = True
        Me._txtZ_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtZ_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtZ_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtZ_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZ.SetIndex(Me._txtZ_3, CType(3, Short))
        Me._txtZ_3.Location = New System.Drawing.Point(168, 32)
        Me._txtZ_3.MaxLength = 0
        Me._txtZ_3.Name = "_txtZ_3"
        Me._txtZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtZ_3.Size = New System.Drawing.Size(41, 20)
        Me._txtZ_3.TabIndex = 37
        Me._txtZ_3.Text = "0"
        Me._txtZ_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtZ_4
        '
        Me._txtZ_4.AcceptsReturn = True
        Me._txtZ_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtZ_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtZ_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtZ_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZ.SetIndex(Me._txtZ_4, CType(4, Short))
        Me._txtZ_4.Location = New System.Drawing.Point(152, 32)
        Me._txtZ_4.MaxLength = 0
        Me._txtZ_4.Name = "_txtZ_4"
        Me._txtZ_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtZ_4.Size = New System.Drawing.Size(41, 20)
        Me._txtZ_4.TabIndex = 52
        Me._txtZ_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtChoiceDesc_0
        '
        Me._txtChoiceDesc_0.AcceptsReturn = True
        Me._txtChoiceDesc_0.BackColor = System.Drawing.SystemColors.Menu
        Me._txtChoiceDesc_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtChoiceDesc_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtChoiceDesc_0.Enabled = False
        Me._txtChoiceDesc_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtChoiceDesc_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChoiceDesc.SetIndex(Me._txtChoiceDesc_0, CType(0, Short))
        Me._txtChoiceDesc_0.Location = New System.Drawing.Point(11, 185)
        Me._txtChoiceDesc_0.MaxLength = 0
        Me._txtChoiceDesc_0.Name = "_txtChoiceDesc_0"
        Me._txtChoiceDesc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtChoiceDesc_0.Size = New System.Drawing.Size(185, 20)
        Me._txtChoiceDesc_0.TabIndex = 149
        Me._txtChoiceDesc_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtChoiceDesc_1
        '
        Me._txtChoiceDesc_1.AcceptsReturn = True
        Me._txtChoiceDesc_1.BackColor = System.Drawing.SystemColors.Menu
        Me._txtChoiceDesc_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtChoiceDesc_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtChoiceDesc_1.Enabled = False
        Me._txtChoiceDesc_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtChoiceDesc_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChoiceDesc.SetIndex(Me._txtChoiceDesc_1, CType(1, Short))
        Me._txtChoiceDesc_1.Location = New System.Drawing.Point(7, 185)
        Me._txtChoiceDesc_1.MaxLength = 0
        Me._txtChoiceDesc_1.Name = "_txtChoiceDesc_1"
        Me._txtChoiceDesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtChoiceDesc_1.Size = New System.Drawing.Size(217, 20)
        Me._txtChoiceDesc_1.TabIndex = 150
        Me._txtChoiceDesc_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_lstChoices_0
        '
        Me._lstChoices_0.BackColor = System.Drawing.SystemColors.Window
        Me._lstChoices_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lstChoices_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lstChoices_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstChoices.SetIndex(Me._lstChoices_0, CType(0, Short))
        Me._lstChoices_0.ItemHeight = 14
        Me._lstChoices_0.Location = New System.Drawing.Point(11, 49)
        Me._lstChoices_0.Name = "_lstChoices_0"
        Me._lstChoices_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lstChoices_0.Size = New System.Drawing.Size(185, 46)
        Me._lstChoices_0.TabIndex = 148
        '
        '_lstChoices_1
        '
        Me._lstChoices_1.BackColor = System.Drawing.SystemColors.Window
        Me._lstChoices_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lstChoices_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lstChoices_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstChoices.SetIndex(Me._lstChoices_1, CType(1, Short))
        Me._lstChoices_1.ItemHeight = 14
        Me._lstChoices_1.Location = New System.Drawing.Point(7, 41)
        Me._lstChoices_1.Name = "_lstChoices_1"
        Me._lstChoices_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lstChoices_1.Size = New System.Drawing.Size(217, 60)
        Me._lstChoices_1.TabIndex = 149
        '
        '_FrameTeachTip_2
        '
        Me._FrameTeachTip_2.BackColor = System.Drawing.SystemColors.Control
        Me._FrameTeachTip_2.Controls.Add(Me._txtTeachTip_2)
        Me._FrameTeachTip_2.Controls.Add(Me._cmdTeachTip_2)
        Me._FrameTeachTip_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FrameTeachTip_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameTeachTip.SetIndex(Me._FrameTeachTip_2, CType(2, Short))
        Me._FrameTeachTip_2.Location = New System.Drawing.Point(11, 217)
        Me._FrameTeachTip_2.Name = "_FrameTeachTip_2"
        Me._FrameTeachTip_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FrameTeachTip_2.Size = New System.Drawing.Size(185, 73)
        Me._FrameTeachTip_2.TabIndex = 156
        Me._FrameTeachTip_2.TabStop = False
        Me._FrameTeachTip_2.Text = "Teach Tip Height"
        Me._FrameTeachTip_2.Visible = False
        '
        '_FrameTeachTip_3
        '
        Me._FrameTeachTip_3.BackColor = System.Drawing.SystemColors.Control
        Me._FrameTeachTip_3.Controls.Add(Me._cmdTeachTip_3)
        Me._FrameTeachTip_3.Controls.Add(Me._txtTeachTip_3)
        Me._FrameTeachTip_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FrameTeachTip_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameTeachTip.SetIndex(Me._FrameTeachTip_3, CType(3, Short))
        Me._FrameTeachTip_3.Location = New System.Drawing.Point(7, 217)
        Me._FrameTeachTip_3.Name = "_FrameTeachTip_3"
        Me._FrameTeachTip_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FrameTeachTip_3.Size = New System.Drawing.Size(217, 73)
        Me._FrameTeachTip_3.TabIndex = 157
        Me._FrameTeachTip_3.TabStop = False
        Me._FrameTeachTip_3.Text = "Teach Tip Height"
        Me._FrameTeachTip_3.Visible = False
        '
        'frmJog
        '
        Me.frmJog.BackColor = System.Drawing.SystemColors.Control
        Me.frmJog.Controls.Add(Me.Jog)
        Me.frmJog.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmJog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmJog.Location = New System.Drawing.Point(581, 2)
        Me.frmJog.Name = "frmJog"
        Me.frmJog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmJog.Size = New System.Drawing.Size(305, 393)
        Me.frmJog.TabIndex = 132
        Me.frmJog.TabStop = False
        Me.frmJog.Text = "Jog XYZ"
        '
        'Jog
        '
        Me.Jog.Location = New System.Drawing.Point(8, 16)
        Me.Jog.Name = "Jog"
        Me.Jog.Size = New System.Drawing.Size(289, 369)
        Me.Jog.TabIndex = 139
        '
        'TabControlMain
        '
        Me.TabControlMain.Controls.Add(Me.TabPageReferenceLoc)
        Me.TabControlMain.Controls.Add(Me.TabPageDeckLoc)
        Me.TabControlMain.Controls.Add(Me.TabPageDevices)
        Me.TabControlMain.Controls.Add(Me.TabPageArrays)
        Me.TabControlMain.Controls.Add(Me.TabPagePointSeq)
        Me.TabControlMain.Controls.Add(Me.TabPageXYZLimits)
        Me.TabControlMain.Location = New System.Drawing.Point(4, 4)
        Me.TabControlMain.Name = "TabControlMain"
        Me.TabControlMain.SelectedIndex = 0
        Me.TabControlMain.Size = New System.Drawing.Size(571, 389)
        Me.TabControlMain.TabIndex = 134
        '
        'TabPageReferenceLoc
        '
        Me.TabPageReferenceLoc.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageReferenceLoc.Controls.Add(Me.cmbTeachHead)
        Me.TabPageReferenceLoc.Controls.Add(Me._cmdConnectUSB_0)
        Me.TabPageReferenceLoc.Controls.Add(Me._ucLayout_0)
        Me.TabPageReferenceLoc.Controls.Add(Me.Frame1)
        Me.TabPageReferenceLoc.Controls.Add(Me._cmdTaughtPos_0)
        Me.TabPageReferenceLoc.Controls.Add(Me.txtDeckRefLocDesc)
        Me.TabPageReferenceLoc.Controls.Add(Me._cmbDeckPushDir_0)
        Me.TabPageReferenceLoc.Controls.Add(Me._cmdConnect_0)
        Me.TabPageReferenceLoc.Controls.Add(Me._lblTeachingHead_0)
        Me.TabPageReferenceLoc.Controls.Add(Me._lblCautionMessage_0)
        Me.TabPageReferenceLoc.Controls.Add(Me._Label3_0)
        Me.TabPageReferenceLoc.Location = New System.Drawing.Point(4, 22)
        Me.TabPageReferenceLoc.Name = "TabPageReferenceLoc"
        Me.TabPageReferenceLoc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageReferenceLoc.Size = New System.Drawing.Size(563, 363)
        Me.TabPageReferenceLoc.TabIndex = 0
        Me.TabPageReferenceLoc.Text = "Reference Location"
        '
        'cmbTeachHead
        '
        Me.cmbTeachHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeachHead.FormattingEnabled = True
        Me.cmbTeachHead.Location = New System.Drawing.Point(26, 180)
        Me.cmbTeachHead.Name = "cmbTeachHead"
        Me.cmbTeachHead.Size = New System.Drawing.Size(102, 21)
        Me.cmbTeachHead.TabIndex = 166
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._txtX_0)
        Me.Frame1.Controls.Add(Me._txtY_0)
        Me.Frame1.Controls.Add(Me._txtZ_0)
        Me.Frame1.Controls.Add(Me._cmdRecord_0)
        Me.Frame1.Controls.Add(Me._lblX_0)
        Me.Frame1.Controls.Add(Me._lblY_0)
        Me.Frame1.Controls.Add(Me._lblZ_0)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(159, 220)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(273, 67)
        Me.Frame1.TabIndex = 156
        Me.Frame1.TabStop = False
        '
        '_lblX_0
        '
        Me._lblX_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblX_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblX_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblX_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblX_0.Location = New System.Drawing.Point(2, 31)
        Me._lblX_0.Name = "_lblX_0"
        Me._lblX_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblX_0.Size = New System.Drawing.Size(17, 21)
        Me._lblX_0.TabIndex = 117
        Me._lblX_0.Text = "X:"
        '
        '_lblY_0
        '
        Me._lblY_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblY_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblY_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblY_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblY_0.Location = New System.Drawing.Point(65, 32)
        Me._lblY_0.Name = "_lblY_0"
        Me._lblY_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblY_0.Size = New System.Drawing.Size(20, 17)
        Me._lblY_0.TabIndex = 116
        Me._lblY_0.Text = "Y:"
        '
        '_lblZ_0
        '
        Me._lblZ_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblZ_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblZ_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblZ_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblZ_0.Location = New System.Drawing.Point(131, 31)
        Me._lblZ_0.Name = "_lblZ_0"
        Me._lblZ_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblZ_0.Size = New System.Drawing.Size(21, 21)
        Me._lblZ_0.TabIndex = 115
        Me._lblZ_0.Text = "Z:"
        '
        'txtDeckRefLocDesc
        '
        Me.txtDeckRefLocDesc.AcceptsReturn = True
        Me.txtDeckRefLocDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.txtDeckRefLocDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeckRefLocDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDeckRefLocDesc.Enabled = False
        Me.txtDeckRefLocDesc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeckRefLocDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDeckRefLocDesc.Location = New System.Drawing.Point(247, 196)
        Me.txtDeckRefLocDesc.MaxLength = 0
        Me.txtDeckRefLocDesc.Name = "txtDeckRefLocDesc"
        Me.txtDeckRefLocDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDeckRefLocDesc.Size = New System.Drawing.Size(33, 20)
        Me.txtDeckRefLocDesc.TabIndex = 152
        Me.txtDeckRefLocDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_lblCautionMessage_0
        '
        Me._lblCautionMessage_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblCautionMessage_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCautionMessage_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCautionMessage_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblCautionMessage_0.Location = New System.Drawing.Point(7, 317)
        Me._lblCautionMessage_0.Name = "_lblCautionMessage_0"
        Me._lblCautionMessage_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCautionMessage_0.Size = New System.Drawing.Size(481, 49)
        Me._lblCautionMessage_0.TabIndex = 154
        Me._lblCautionMessage_0.Text = resources.GetString("_lblCautionMessage_0.Text")
        '
        '_Label3_0
        '
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_0.Location = New System.Drawing.Point(156, 292)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(78, 22)
        Me._Label3_0.TabIndex = 153
        Me._Label3_0.Text = "Push Direction"
        '
        'TabPageDeckLoc
        '
        Me.TabPageDeckLoc.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageDeckLoc.Controls.Add(Me.gbSpecialLocation)
        Me.TabPageDeckLoc.Controls.Add(Me.txtDeckLocDesc)
        Me.TabPageDeckLoc.Controls.Add(Me._ucLayout_1)
        Me.TabPageDeckLoc.Controls.Add(Me._cmdConnectUSB_1)
        Me.TabPageDeckLoc.Controls.Add(Me.Frame6)
        Me.TabPageDeckLoc.Controls.Add(Me._cmdConnect_1)
        Me.TabPageDeckLoc.Controls.Add(Me._cmdTaughtPos_1)
        Me.TabPageDeckLoc.Controls.Add(Me._cmbDeckPushDir_1)
        Me.TabPageDeckLoc.Controls.Add(Me._lblCautionMessage_1)
        Me.TabPageDeckLoc.Controls.Add(Me._Label3_1)
        Me.TabPageDeckLoc.Controls.Add(Me.Frame2)
        Me.TabPageDeckLoc.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDeckLoc.Name = "TabPageDeckLoc"
        Me.TabPageDeckLoc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDeckLoc.Size = New System.Drawing.Size(563, 363)
        Me.TabPageDeckLoc.TabIndex = 1
        Me.TabPageDeckLoc.Text = "Deck Locations"
        '
        'txtDeckLocDesc
        '
        Me.txtDeckLocDesc.AcceptsReturn = True
        Me.txtDeckLocDesc.BackColor = System.Drawing.SystemColors.Menu
        Me.txtDeckLocDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeckLocDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDeckLocDesc.Enabled = False
        Me.txtDeckLocDesc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeckLocDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDeckLocDesc.Location = New System.Drawing.Point(251, 209)
        Me.txtDeckLocDesc.MaxLength = 0
        Me.txtDeckLocDesc.Name = "txtDeckLocDesc"
        Me.txtDeckLocDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDeckLocDesc.Size = New System.Drawing.Size(33, 20)
        Me.txtDeckLocDesc.TabIndex = 164
        Me.txtDeckLocDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.lblTeachDevice)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(423, 69)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(113, 41)
        Me.Frame6.TabIndex = 162
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Teaching Device"
        '
        'lblTeachDevice
        '
        Me.lblTeachDevice.BackColor = System.Drawing.SystemColors.Control
        Me.lblTeachDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTeachDevice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeachDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTeachDevice.Location = New System.Drawing.Point(8, 16)
        Me.lblTeachDevice.Name = "lblTeachDevice"
        Me.lblTeachDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTeachDevice.Size = New System.Drawing.Size(97, 17)
        Me.lblTeachDevice.TabIndex = 134
        Me.lblTeachDevice.Text = MAIN_ARRAY
        '
        'chkSpecialLocation
        '
        Me.chkSpecialLocation.BackColor = System.Drawing.SystemColors.Control
        Me.chkSpecialLocation.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpecialLocation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpecialLocation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecialLocation.Location = New System.Drawing.Point(124, 9)
        Me.chkSpecialLocation.Name = "chkSpecialLocation"
        Me.chkSpecialLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSpecialLocation.Size = New System.Drawing.Size(17, 25)
        Me.chkSpecialLocation.TabIndex = 161
        Me.chkSpecialLocation.UseVisualStyleBackColor = False
        '
        'cmbSpecialLocation
        '
        Me.cmbSpecialLocation.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSpecialLocation.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSpecialLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpecialLocation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSpecialLocation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSpecialLocation.Location = New System.Drawing.Point(20, 33)
        Me.cmbSpecialLocation.Name = "cmbSpecialLocation"
        Me.cmbSpecialLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSpecialLocation.Size = New System.Drawing.Size(105, 22)
        Me.cmbSpecialLocation.TabIndex = 157
        '
        'lblSpecialLocations
        '
        Me.lblSpecialLocations.BackColor = System.Drawing.SystemColors.Control
        Me.lblSpecialLocations.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpecialLocations.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecialLocations.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpecialLocations.Location = New System.Drawing.Point(8, 13)
        Me.lblSpecialLocations.Name = "lblSpecialLocations"
        Me.lblSpecialLocations.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpecialLocations.Size = New System.Drawing.Size(113, 17)
        Me.lblSpecialLocations.TabIndex = 160
        Me.lblSpecialLocations.Text = "Special Location Use:"
        '
        '_lblCautionMessage_1
        '
        Me._lblCautionMessage_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblCautionMessage_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCautionMessage_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCautionMessage_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblCautionMessage_1.Location = New System.Drawing.Point(11, 325)
        Me._lblCautionMessage_1.Name = "_lblCautionMessage_1"
        Me._lblCautionMessage_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCautionMessage_1.Size = New System.Drawing.Size(457, 33)
        Me._lblCautionMessage_1.TabIndex = 154
        Me._lblCautionMessage_1.Text = "PLEASE READ:  These taught values are based on the Reference Location. Make sure " & _
            "the Reference Location is accurate."
        '
        '_Label3_1
        '
        Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_1.Location = New System.Drawing.Point(153, 301)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_1.Size = New System.Drawing.Size(76, 23)
        Me._Label3_1.TabIndex = 153
        Me._Label3_1.Text = "Push Direction"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._txtX_1)
        Me.Frame2.Controls.Add(Me._txtY_1)
        Me.Frame2.Controls.Add(Me._txtZ_1)
        Me.Frame2.Controls.Add(Me._cmdRecord_1)
        Me.Frame2.Controls.Add(Me._lblX_1)
        Me.Frame2.Controls.Add(Me._lvlY_1)
        Me.Frame2.Controls.Add(Me._lblZ_1)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(155, 230)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(273, 67)
        Me.Frame2.TabIndex = 156
        Me.Frame2.TabStop = False
        '
        '_lblX_1
        '
        Me._lblX_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblX_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblX_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblX_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblX_1.Location = New System.Drawing.Point(6, 32)
        Me._lblX_1.Name = "_lblX_1"
        Me._lblX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblX_1.Size = New System.Drawing.Size(22, 19)
        Me._lblX_1.TabIndex = 121
        Me._lblX_1.Text = "X:"
        '
        '_lvlY_1
        '
        Me._lvlY_1.BackColor = System.Drawing.SystemColors.Control
        Me._lvlY_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lvlY_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lvlY_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lvlY_1.Location = New System.Drawing.Point(70, 34)
        Me._lvlY_1.Name = "_lvlY_1"
        Me._lvlY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lvlY_1.Size = New System.Drawing.Size(20, 17)
        Me._lvlY_1.TabIndex = 120
        Me._lvlY_1.Text = "Y:"
        '
        '_lblZ_1
        '
        Me._lblZ_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblZ_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblZ_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblZ_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblZ_1.Location = New System.Drawing.Point(135, 34)
        Me._lblZ_1.Name = "_lblZ_1"
        Me._lblZ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblZ_1.Size = New System.Drawing.Size(21, 17)
        Me._lblZ_1.TabIndex = 119
        Me._lblZ_1.Text = "Z:"
        '
        'TabPageDevices
        '
        Me.TabPageDevices.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageDevices.Controls.Add(Me.Frame3)
        Me.TabPageDevices.Controls.Add(Me._cmdTaughtPos_2)
        Me.TabPageDevices.Controls.Add(Me._lblCautionMessage_2)
        Me.TabPageDevices.Controls.Add(Me._cmdConnectUSB_2)
        Me.TabPageDevices.Controls.Add(Me._FrameTeachTip_2)
        Me.TabPageDevices.Controls.Add(Me._txtChoiceDesc_0)
        Me.TabPageDevices.Controls.Add(Me._lstChoices_0)
        Me.TabPageDevices.Controls.Add(Me._cmdConnect_2)
        Me.TabPageDevices.Controls.Add(Me._Label1_2)
        Me.TabPageDevices.Controls.Add(Me._ucLayout_2)
        Me.TabPageDevices.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDevices.Name = "TabPageDevices"
        Me.TabPageDevices.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDevices.Size = New System.Drawing.Size(563, 363)
        Me.TabPageDevices.TabIndex = 2
        Me.TabPageDevices.Text = "Devices"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me._txtZ_2)
        Me.Frame3.Controls.Add(Me._txtY_2)
        Me.Frame3.Controls.Add(Me._txtX_2)
        Me.Frame3.Controls.Add(Me._cmdRecord_2)
        Me.Frame3.Controls.Add(Me._lblZ_2)
        Me.Frame3.Controls.Add(Me._lblY_2)
        Me.Frame3.Controls.Add(Me._lblX_2)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(227, 209)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(289, 73)
        Me.Frame3.TabIndex = 155
        Me.Frame3.TabStop = False
        '
        '_lblZ_2
        '
        Me._lblZ_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblZ_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblZ_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblZ_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblZ_2.Location = New System.Drawing.Point(152, 32)
        Me._lblZ_2.Name = "_lblZ_2"
        Me._lblZ_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblZ_2.Size = New System.Drawing.Size(25, 17)
        Me._lblZ_2.TabIndex = 125
        Me._lblZ_2.Text = "Z:"
        '
        '_lblY_2
        '
        Me._lblY_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblY_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblY_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblY_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblY_2.Location = New System.Drawing.Point(80, 32)
        Me._lblY_2.Name = "_lblY_2"
        Me._lblY_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblY_2.Size = New System.Drawing.Size(20, 17)
        Me._lblY_2.TabIndex = 124
        Me._lblY_2.Text = "Y:"
        '
        '_lblX_2
        '
        Me._lblX_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblX_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblX_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblX_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblX_2.Location = New System.Drawing.Point(8, 34)
        Me._lblX_2.Name = "_lblX_2"
        Me._lblX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblX_2.Size = New System.Drawing.Size(20, 17)
        Me._lblX_2.TabIndex = 123
        Me._lblX_2.Text = "X:"
        '
        '_lblCautionMessage_2
        '
        Me._lblCautionMessage_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblCautionMessage_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCautionMessage_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCautionMessage_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblCautionMessage_2.Location = New System.Drawing.Point(35, 305)
        Me._lblCautionMessage_2.Name = "_lblCautionMessage_2"
        Me._lblCautionMessage_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCautionMessage_2.Size = New System.Drawing.Size(369, 33)
        Me._lblCautionMessage_2.TabIndex = 154
        Me._lblCautionMessage_2.Text = "PLEASE READ:  These taught values are based on the Reference Location. Make sure " & _
            "the Reference Location is accurate."
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(11, 25)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(169, 17)
        Me._Label1_2.TabIndex = 153
        Me._Label1_2.Text = "Device Choices To Teach:"
        '
        'TabPageArrays
        '
        Me.TabPageArrays.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageArrays.Controls.Add(Me._cmdConnectUSB_3)
        Me.TabPageArrays.Controls.Add(Me.Frame4)
        Me.TabPageArrays.Controls.Add(Me._cmdTaughtPos_3)
        Me.TabPageArrays.Controls.Add(Me._ucLayout_3)
        Me.TabPageArrays.Controls.Add(Me._lblCautionMessage_3)
        Me.TabPageArrays.Controls.Add(Me._lstChoices_1)
        Me.TabPageArrays.Controls.Add(Me._Label1_3)
        Me.TabPageArrays.Controls.Add(Me._cmdConnect_3)
        Me.TabPageArrays.Controls.Add(Me._FrameTeachTip_3)
        Me.TabPageArrays.Controls.Add(Me._txtChoiceDesc_1)
        Me.TabPageArrays.Location = New System.Drawing.Point(4, 22)
        Me.TabPageArrays.Name = "TabPageArrays"
        Me.TabPageArrays.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageArrays.Size = New System.Drawing.Size(563, 363)
        Me.TabPageArrays.TabIndex = 3
        Me.TabPageArrays.Text = "Arrays"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me._txtZ_3)
        Me.Frame4.Controls.Add(Me._txtY_3)
        Me.Frame4.Controls.Add(Me._txtX_3)
        Me.Frame4.Controls.Add(Me._cmdRecord_3)
        Me.Frame4.Controls.Add(Me._lblZ_3)
        Me.Frame4.Controls.Add(Me._lblY_3)
        Me.Frame4.Controls.Add(Me._lblX_3)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(231, 217)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(289, 73)
        Me.Frame4.TabIndex = 156
        Me.Frame4.TabStop = False
        '
        '_lblZ_3
        '
        Me._lblZ_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblZ_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblZ_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblZ_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblZ_3.Location = New System.Drawing.Point(153, 34)
        Me._lblZ_3.Name = "_lblZ_3"
        Me._lblZ_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblZ_3.Size = New System.Drawing.Size(21, 17)
        Me._lblZ_3.TabIndex = 129
        Me._lblZ_3.Text = "Z:"
        '
        '_lblY_3
        '
        Me._lblY_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblY_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblY_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblY_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblY_3.Location = New System.Drawing.Point(84, 34)
        Me._lblY_3.Name = "_lblY_3"
        Me._lblY_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblY_3.Size = New System.Drawing.Size(29, 17)
        Me._lblY_3.TabIndex = 128
        Me._lblY_3.Text = "Y:"
        '
        '_lblX_3
        '
        Me._lblX_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblX_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblX_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblX_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblX_3.Location = New System.Drawing.Point(8, 34)
        Me._lblX_3.Name = "_lblX_3"
        Me._lblX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblX_3.Size = New System.Drawing.Size(22, 17)
        Me._lblX_3.TabIndex = 127
        Me._lblX_3.Text = "X:"
        '
        '_lblCautionMessage_3
        '
        Me._lblCautionMessage_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblCautionMessage_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCautionMessage_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCautionMessage_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblCautionMessage_3.Location = New System.Drawing.Point(39, 305)
        Me._lblCautionMessage_3.Name = "_lblCautionMessage_3"
        Me._lblCautionMessage_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCautionMessage_3.Size = New System.Drawing.Size(369, 33)
        Me._lblCautionMessage_3.TabIndex = 155
        Me._lblCautionMessage_3.Text = "PLEASE READ:  These taught values are based on the Reference Location. Make sure " & _
            "the Reference Location is accurate."
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(7, 17)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(169, 17)
        Me._Label1_3.TabIndex = 154
        Me._Label1_3.Text = "Array Choices To Teach:"
        '
        'TabPagePointSeq
        '
        Me.TabPagePointSeq.BackColor = System.Drawing.SystemColors.Control
        Me.TabPagePointSeq.Controls.Add(Me.Frame8)
        Me.TabPagePointSeq.Controls.Add(Me.Frame7)
        Me.TabPagePointSeq.Controls.Add(Me._cmdTaughtPos_4)
        Me.TabPagePointSeq.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePointSeq.Name = "TabPagePointSeq"
        Me.TabPagePointSeq.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePointSeq.Size = New System.Drawing.Size(563, 363)
        Me.TabPagePointSeq.TabIndex = 4
        Me.TabPagePointSeq.Text = "Point Sequences"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me._cmdConnect_4)
        Me.Frame8.Controls.Add(Me.cmdUp)
        Me.Frame8.Controls.Add(Me.lstPoints)
        Me.Frame8.Controls.Add(Me.cmdDown)
        Me.Frame8.Controls.Add(Me.Frame5)
        Me.Frame8.Controls.Add(Me._cmdConnectUSB_4)
        Me.Frame8.Controls.Add(Me.lblHeadings)
        Me.Frame8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(193, 24)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(361, 249)
        Me.Frame8.TabIndex = 151
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Edit Selected Point Sequence:"
        '
        'cmdUp
        '
        Me.cmdUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUp.Location = New System.Drawing.Point(208, 56)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUp.Size = New System.Drawing.Size(50, 25)
        Me.cmdUp.TabIndex = 48
        Me.cmdUp.Text = "Up"
        Me.cmdUp.UseVisualStyleBackColor = False
        '
        'lstPoints
        '
        Me.lstPoints.BackColor = System.Drawing.SystemColors.Window
        Me.lstPoints.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstPoints.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPoints.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstPoints.ItemHeight = 14
        Me.lstPoints.Location = New System.Drawing.Point(8, 56)
        Me.lstPoints.Name = "lstPoints"
        Me.lstPoints.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstPoints.Size = New System.Drawing.Size(193, 60)
        Me.lstPoints.TabIndex = 47
        '
        'cmdDown
        '
        Me.cmdDown.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDown.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDown.Location = New System.Drawing.Point(208, 96)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDown.Size = New System.Drawing.Size(50, 25)
        Me.cmdDown.TabIndex = 49
        Me.cmdDown.Text = "Down"
        Me.cmdDown.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.cmdTest)
        Me.Frame5.Controls.Add(Me.cmdDeletePoint)
        Me.Frame5.Controls.Add(Me.cmdAddPoint)
        Me.Frame5.Controls.Add(Me._cmdRecord_4)
        Me.Frame5.Controls.Add(Me.txtSpeed)
        Me.Frame5.Controls.Add(Me._txtX_4)
        Me.Frame5.Controls.Add(Me._txtY_4)
        Me.Frame5.Controls.Add(Me._txtZ_4)
        Me.Frame5.Controls.Add(Me.lblSpeed)
        Me.Frame5.Controls.Add(Me._lblX_4)
        Me.Frame5.Controls.Add(Me._lblY_4)
        Me.Frame5.Controls.Add(Me._lblZ_4)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 144)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(345, 97)
        Me.Frame5.TabIndex = 143
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Step"
        '
        'cmdTest
        '
        Me.cmdTest.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTest.Enabled = False
        Me.cmdTest.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTest.Location = New System.Drawing.Point(192, 64)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTest.Size = New System.Drawing.Size(81, 25)
        Me.cmdTest.TabIndex = 57
        Me.cmdTest.Text = "Test"
        Me.cmdTest.UseVisualStyleBackColor = False
        Me.cmdTest.Visible = False
        '
        'cmdDeletePoint
        '
        Me.cmdDeletePoint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeletePoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeletePoint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeletePoint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeletePoint.Location = New System.Drawing.Point(104, 64)
        Me.cmdDeletePoint.Name = "cmdDeletePoint"
        Me.cmdDeletePoint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeletePoint.Size = New System.Drawing.Size(81, 25)
        Me.cmdDeletePoint.TabIndex = 56
        Me.cmdDeletePoint.Text = "Delete"
        Me.cmdDeletePoint.UseVisualStyleBackColor = False
        '
        'cmdAddPoint
        '
        Me.cmdAddPoint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddPoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddPoint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddPoint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddPoint.Location = New System.Drawing.Point(16, 64)
        Me.cmdAddPoint.Name = "cmdAddPoint"
        Me.cmdAddPoint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddPoint.Size = New System.Drawing.Size(81, 25)
        Me.cmdAddPoint.TabIndex = 55
        Me.cmdAddPoint.Text = "Add"
        Me.cmdAddPoint.UseVisualStyleBackColor = False
        '
        'txtSpeed
        '
        Me.txtSpeed.AcceptsReturn = True
        Me.txtSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSpeed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpeed.Location = New System.Drawing.Point(240, 32)
        Me.txtSpeed.MaxLength = 0
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpeed.Size = New System.Drawing.Size(33, 20)
        Me.txtSpeed.TabIndex = 53
        '
        'lblSpeed
        '
        Me.lblSpeed.BackColor = System.Drawing.SystemColors.Control
        Me.lblSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpeed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpeed.Location = New System.Drawing.Point(200, 32)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpeed.Size = New System.Drawing.Size(50, 19)
        Me.lblSpeed.TabIndex = 147
        Me.lblSpeed.Text = "Speed:"
        '
        '_lblX_4
        '
        Me._lblX_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblX_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblX_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblX_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblX_4.Location = New System.Drawing.Point(8, 34)
        Me._lblX_4.Name = "_lblX_4"
        Me._lblX_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblX_4.Size = New System.Drawing.Size(18, 17)
        Me._lblX_4.TabIndex = 146
        Me._lblX_4.Text = "X:"
        '
        '_lblY_4
        '
        Me._lblY_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblY_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblY_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblY_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblY_4.Location = New System.Drawing.Point(72, 34)
        Me._lblY_4.Name = "_lblY_4"
        Me._lblY_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblY_4.Size = New System.Drawing.Size(25, 17)
        Me._lblY_4.TabIndex = 145
        Me._lblY_4.Text = "Y:"
        '
        '_lblZ_4
        '
        Me._lblZ_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblZ_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblZ_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblZ_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblZ_4.Location = New System.Drawing.Point(136, 34)
        Me._lblZ_4.Name = "_lblZ_4"
        Me._lblZ_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblZ_4.Size = New System.Drawing.Size(23, 17)
        Me._lblZ_4.TabIndex = 144
        Me._lblZ_4.Text = "Z:"
        '
        'lblHeadings
        '
        Me.lblHeadings.BackColor = System.Drawing.SystemColors.Control
        Me.lblHeadings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeadings.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeadings.Location = New System.Drawing.Point(16, 16)
        Me.lblHeadings.Name = "lblHeadings"
        Me.lblHeadings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHeadings.Size = New System.Drawing.Size(113, 17)
        Me.lblHeadings.TabIndex = 148
        Me.lblHeadings.Text = "(#,  X,  Y,  Z,  Speed)"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.cmdCopyPaste)
        Me.Frame7.Controls.Add(Me.cmdDeletePointSeq)
        Me.Frame7.Controls.Add(Me.cmdAddPointSeq)
        Me.Frame7.Controls.Add(Me.txtPointSeqDesc)
        Me.Frame7.Controls.Add(Me.lstAvailPointSeqs)
        Me.Frame7.Controls.Add(Me._Label1_4)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(9, 24)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(185, 249)
        Me.Frame7.TabIndex = 150
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Point Sequences"
        '
        'cmdCopyPaste
        '
        Me.cmdCopyPaste.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopyPaste.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopyPaste.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopyPaste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopyPaste.Location = New System.Drawing.Point(53, 208)
        Me.cmdCopyPaste.Name = "cmdCopyPaste"
        Me.cmdCopyPaste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopyPaste.Size = New System.Drawing.Size(73, 25)
        Me.cmdCopyPaste.TabIndex = 45
        Me.cmdCopyPaste.Text = "Copy/Paste"
        Me.cmdCopyPaste.UseVisualStyleBackColor = False
        '
        'cmdDeletePointSeq
        '
        Me.cmdDeletePointSeq.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeletePointSeq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeletePointSeq.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeletePointSeq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeletePointSeq.Location = New System.Drawing.Point(132, 208)
        Me.cmdDeletePointSeq.Name = "cmdDeletePointSeq"
        Me.cmdDeletePointSeq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeletePointSeq.Size = New System.Drawing.Size(47, 25)
        Me.cmdDeletePointSeq.TabIndex = 46
        Me.cmdDeletePointSeq.Text = "Delete"
        Me.cmdDeletePointSeq.UseVisualStyleBackColor = False
        '
        'cmdAddPointSeq
        '
        Me.cmdAddPointSeq.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddPointSeq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddPointSeq.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddPointSeq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddPointSeq.Location = New System.Drawing.Point(8, 208)
        Me.cmdAddPointSeq.Name = "cmdAddPointSeq"
        Me.cmdAddPointSeq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddPointSeq.Size = New System.Drawing.Size(41, 25)
        Me.cmdAddPointSeq.TabIndex = 44
        Me.cmdAddPointSeq.Text = "Add"
        Me.cmdAddPointSeq.UseVisualStyleBackColor = False
        '
        'txtPointSeqDesc
        '
        Me.txtPointSeqDesc.AcceptsReturn = True
        Me.txtPointSeqDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtPointSeqDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPointSeqDesc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPointSeqDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPointSeqDesc.Location = New System.Drawing.Point(8, 176)
        Me.txtPointSeqDesc.MaxLength = 0
        Me.txtPointSeqDesc.Name = "txtPointSeqDesc"
        Me.txtPointSeqDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPointSeqDesc.Size = New System.Drawing.Size(169, 20)
        Me.txtPointSeqDesc.TabIndex = 43
        '
        'lstAvailPointSeqs
        '
        Me.lstAvailPointSeqs.BackColor = System.Drawing.SystemColors.Window
        Me.lstAvailPointSeqs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAvailPointSeqs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAvailPointSeqs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstAvailPointSeqs.ItemHeight = 14
        Me.lstAvailPointSeqs.Location = New System.Drawing.Point(8, 56)
        Me.lstAvailPointSeqs.Name = "lstAvailPointSeqs"
        Me.lstAvailPointSeqs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstAvailPointSeqs.Size = New System.Drawing.Size(169, 60)
        Me.lstAvailPointSeqs.TabIndex = 42
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(16, 40)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(145, 17)
        Me._Label1_4.TabIndex = 141
        Me._Label1_4.Text = "Available Sequences:"
        '
        'TabPageXYZLimits
        '
        Me.TabPageXYZLimits.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageXYZLimits.Controls.Add(Me.cmdRecordLimit)
        Me.TabPageXYZLimits.Controls.Add(Me.optZMin)
        Me.TabPageXYZLimits.Controls.Add(Me.optZMax)
        Me.TabPageXYZLimits.Controls.Add(Me.optYMin)
        Me.TabPageXYZLimits.Controls.Add(Me.optYMax)
        Me.TabPageXYZLimits.Controls.Add(Me.optXMin)
        Me.TabPageXYZLimits.Controls.Add(Me.optXMax)
        Me.TabPageXYZLimits.Controls.Add(Me.txtZMin)
        Me.TabPageXYZLimits.Controls.Add(Me.txtZMax)
        Me.TabPageXYZLimits.Controls.Add(Me.txtYMin)
        Me.TabPageXYZLimits.Controls.Add(Me.txtYMax)
        Me.TabPageXYZLimits.Controls.Add(Me.txtXMin)
        Me.TabPageXYZLimits.Controls.Add(Me.txtXMax)
        Me.TabPageXYZLimits.Controls.Add(Me._lblInstruction4_1)
        Me.TabPageXYZLimits.Controls.Add(Me.lblInstruction2)
        Me.TabPageXYZLimits.Controls.Add(Me.lblNotes)
        Me.TabPageXYZLimits.Controls.Add(Me.lblInstruction6)
        Me.TabPageXYZLimits.Controls.Add(Me.lblInstruction5)
        Me.TabPageXYZLimits.Controls.Add(Me._lblInstruction4_0)
        Me.TabPageXYZLimits.Controls.Add(Me.lblInstruction3)
        Me.TabPageXYZLimits.Controls.Add(Me.lblInstruction1)
        Me.TabPageXYZLimits.Controls.Add(Me.lblInstructionsHeading)
        Me.TabPageXYZLimits.Controls.Add(Me.lblZMinUnits)
        Me.TabPageXYZLimits.Controls.Add(Me.lblZMin)
        Me.TabPageXYZLimits.Controls.Add(Me.lblZMaxUnits)
        Me.TabPageXYZLimits.Controls.Add(Me.lblZMax)
        Me.TabPageXYZLimits.Controls.Add(Me.lblYMinUnits)
        Me.TabPageXYZLimits.Controls.Add(Me.lblYMin)
        Me.TabPageXYZLimits.Controls.Add(Me.lblYMaxUnits)
        Me.TabPageXYZLimits.Controls.Add(Me.lblYMax)
        Me.TabPageXYZLimits.Controls.Add(Me.lblXMinUnits)
        Me.TabPageXYZLimits.Controls.Add(Me.lblXMin)
        Me.TabPageXYZLimits.Controls.Add(Me.lblXMaxUnits)
        Me.TabPageXYZLimits.Controls.Add(Me.lblXMax)
        Me.TabPageXYZLimits.Location = New System.Drawing.Point(4, 22)
        Me.TabPageXYZLimits.Name = "TabPageXYZLimits"
        Me.TabPageXYZLimits.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageXYZLimits.Size = New System.Drawing.Size(563, 363)
        Me.TabPageXYZLimits.TabIndex = 5
        Me.TabPageXYZLimits.Text = "XYZ Limits"
        '
        'cmdRecordLimit
        '
        Me.cmdRecordLimit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRecordLimit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecordLimit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecordLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecordLimit.Location = New System.Drawing.Point(61, 257)
        Me.cmdRecordLimit.Name = "cmdRecordLimit"
        Me.cmdRecordLimit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRecordLimit.Size = New System.Drawing.Size(105, 33)
        Me.cmdRecordLimit.TabIndex = 163
        Me.cmdRecordLimit.Text = "Record Limit"
        Me.cmdRecordLimit.UseVisualStyleBackColor = False
        '
        'optZMin
        '
        Me.optZMin.BackColor = System.Drawing.SystemColors.Control
        Me.optZMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.optZMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optZMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optZMin.Location = New System.Drawing.Point(29, 217)
        Me.optZMin.Name = "optZMin"
        Me.optZMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optZMin.Size = New System.Drawing.Size(17, 17)
        Me.optZMin.TabIndex = 161
        Me.optZMin.TabStop = True
        Me.optZMin.UseVisualStyleBackColor = False
        '
        'optZMax
        '
        Me.optZMax.BackColor = System.Drawing.SystemColors.Control
        Me.optZMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.optZMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optZMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optZMax.Location = New System.Drawing.Point(29, 185)
        Me.optZMax.Name = "optZMax"
        Me.optZMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optZMax.Size = New System.Drawing.Size(17, 17)
        Me.optZMax.TabIndex = 159
        Me.optZMax.TabStop = True
        Me.optZMax.UseVisualStyleBackColor = False
        '
        'optYMin
        '
        Me.optYMin.BackColor = System.Drawing.SystemColors.Control
        Me.optYMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.optYMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optYMin.Location = New System.Drawing.Point(29, 145)
        Me.optYMin.Name = "optYMin"
        Me.optYMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optYMin.Size = New System.Drawing.Size(17, 17)
        Me.optYMin.TabIndex = 157
        Me.optYMin.TabStop = True
        Me.optYMin.UseVisualStyleBackColor = False
        '
        'optYMax
        '
        Me.optYMax.BackColor = System.Drawing.SystemColors.Control
        Me.optYMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.optYMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optYMax.Location = New System.Drawing.Point(29, 113)
        Me.optYMax.Name = "optYMax"
        Me.optYMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optYMax.Size = New System.Drawing.Size(17, 17)
        Me.optYMax.TabIndex = 155
        Me.optYMax.TabStop = True
        Me.optYMax.UseVisualStyleBackColor = False
        '
        'optXMin
        '
        Me.optXMin.BackColor = System.Drawing.SystemColors.Control
        Me.optXMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.optXMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optXMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optXMin.Location = New System.Drawing.Point(29, 73)
        Me.optXMin.Name = "optXMin"
        Me.optXMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optXMin.Size = New System.Drawing.Size(17, 17)
        Me.optXMin.TabIndex = 153
        Me.optXMin.TabStop = True
        Me.optXMin.UseVisualStyleBackColor = False
        '
        'optXMax
        '
        Me.optXMax.BackColor = System.Drawing.SystemColors.Control
        Me.optXMax.Checked = True
        Me.optXMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.optXMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optXMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optXMax.Location = New System.Drawing.Point(29, 41)
        Me.optXMax.Name = "optXMax"
        Me.optXMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optXMax.Size = New System.Drawing.Size(17, 17)
        Me.optXMax.TabIndex = 151
        Me.optXMax.TabStop = True
        Me.optXMax.UseVisualStyleBackColor = False
        '
        'txtZMin
        '
        Me.txtZMin.AcceptsReturn = True
        Me.txtZMin.BackColor = System.Drawing.SystemColors.Window
        Me.txtZMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtZMin.Enabled = False
        Me.txtZMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZMin.Location = New System.Drawing.Point(125, 217)
        Me.txtZMin.MaxLength = 0
        Me.txtZMin.Name = "txtZMin"
        Me.txtZMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZMin.Size = New System.Drawing.Size(57, 20)
        Me.txtZMin.TabIndex = 162
        '
        'txtZMax
        '
        Me.txtZMax.AcceptsReturn = True
        Me.txtZMax.BackColor = System.Drawing.SystemColors.Window
        Me.txtZMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtZMax.Enabled = False
        Me.txtZMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZMax.Location = New System.Drawing.Point(125, 185)
        Me.txtZMax.MaxLength = 0
        Me.txtZMax.Name = "txtZMax"
        Me.txtZMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZMax.Size = New System.Drawing.Size(57, 20)
        Me.txtZMax.TabIndex = 160
        '
        'txtYMin
        '
        Me.txtYMin.AcceptsReturn = True
        Me.txtYMin.BackColor = System.Drawing.SystemColors.Window
        Me.txtYMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYMin.Enabled = False
        Me.txtYMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYMin.Location = New System.Drawing.Point(125, 145)
        Me.txtYMin.MaxLength = 0
        Me.txtYMin.Name = "txtYMin"
        Me.txtYMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYMin.Size = New System.Drawing.Size(57, 20)
        Me.txtYMin.TabIndex = 158
        '
        'txtYMax
        '
        Me.txtYMax.AcceptsReturn = True
        Me.txtYMax.BackColor = System.Drawing.SystemColors.Window
        Me.txtYMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYMax.Enabled = False
        Me.txtYMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYMax.Location = New System.Drawing.Point(125, 113)
        Me.txtYMax.MaxLength = 0
        Me.txtYMax.Name = "txtYMax"
        Me.txtYMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYMax.Size = New System.Drawing.Size(57, 20)
        Me.txtYMax.TabIndex = 156
        '
        'txtXMin
        '
        Me.txtXMin.AcceptsReturn = True
        Me.txtXMin.BackColor = System.Drawing.SystemColors.Window
        Me.txtXMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtXMin.Enabled = False
        Me.txtXMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtXMin.Location = New System.Drawing.Point(125, 73)
        Me.txtXMin.MaxLength = 0
        Me.txtXMin.Name = "txtXMin"
        Me.txtXMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtXMin.Size = New System.Drawing.Size(57, 20)
        Me.txtXMin.TabIndex = 154
        '
        'txtXMax
        '
        Me.txtXMax.AcceptsReturn = True
        Me.txtXMax.BackColor = System.Drawing.SystemColors.Window
        Me.txtXMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtXMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtXMax.Location = New System.Drawing.Point(125, 41)
        Me.txtXMax.MaxLength = 0
        Me.txtXMax.Name = "txtXMax"
        Me.txtXMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtXMax.Size = New System.Drawing.Size(57, 20)
        Me.txtXMax.TabIndex = 152
        '
        '_lblInstruction4_1
        '
        Me._lblInstruction4_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblInstruction4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInstruction4_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInstruction4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblInstruction4_1.Location = New System.Drawing.Point(293, 147)
        Me._lblInstruction4_1.Name = "_lblInstruction4_1"
        Me._lblInstruction4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInstruction4_1.Size = New System.Drawing.Size(264, 35)
        Me._lblInstruction4_1.TabIndex = 184
        Me._lblInstruction4_1.Text = "4) Click the JogXYZ ""Get Location"" button to ensure the displayed value is curren" & _
            "t."
        '
        'lblInstruction2
        '
        Me.lblInstruction2.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstruction2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstruction2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstruction2.Location = New System.Drawing.Point(293, 73)
        Me.lblInstruction2.Name = "lblInstruction2"
        Me.lblInstruction2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstruction2.Size = New System.Drawing.Size(264, 24)
        Me.lblInstruction2.TabIndex = 183
        Me.lblInstruction2.Text = "2) Center the Gantry on XY Axes. "
        '
        'lblNotes
        '
        Me.lblNotes.BackColor = System.Drawing.SystemColors.Control
        Me.lblNotes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNotes.Location = New System.Drawing.Point(277, 309)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNotes.Size = New System.Drawing.Size(280, 41)
        Me.lblNotes.TabIndex = 182
        Me.lblNotes.Text = "Note: To adjust limits manually change the value in the field, click ""Record Limi" & _
            "t"" buttton, then click ""OK"" button."
        '
        'lblInstruction6
        '
        Me.lblInstruction6.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstruction6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstruction6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstruction6.Location = New System.Drawing.Point(293, 224)
        Me.lblInstruction6.Name = "lblInstruction6"
        Me.lblInstruction6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstruction6.Size = New System.Drawing.Size(264, 33)
        Me.lblInstruction6.TabIndex = 181
        Me.lblInstruction6.Text = "6) Click the ""Record Limit"" button  to store the new value to the database."
        '
        'lblInstruction5
        '
        Me.lblInstruction5.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstruction5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstruction5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstruction5.Location = New System.Drawing.Point(293, 263)
        Me.lblInstruction5.Name = "lblInstruction5"
        Me.lblInstruction5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstruction5.Size = New System.Drawing.Size(264, 33)
        Me.lblInstruction5.TabIndex = 180
        Me.lblInstruction5.Text = "7) Jog away from the limit sensor and repeat the above steps for each limit."
        '
        '_lblInstruction4_0
        '
        Me._lblInstruction4_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblInstruction4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInstruction4_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInstruction4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblInstruction4_0.Location = New System.Drawing.Point(293, 185)
        Me._lblInstruction4_0.Name = "_lblInstruction4_0"
        Me._lblInstruction4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInstruction4_0.Size = New System.Drawing.Size(264, 31)
        Me._lblInstruction4_0.TabIndex = 179
        Me._lblInstruction4_0.Text = "5) Click the JogXYZ ""Capture"" button to move the location into the text field for" & _
            " the selected limit."
        '
        'lblInstruction3
        '
        Me.lblInstruction3.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstruction3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstruction3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstruction3.Location = New System.Drawing.Point(293, 97)
        Me.lblInstruction3.Name = "lblInstruction3"
        Me.lblInstruction3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstruction3.Size = New System.Drawing.Size(264, 50)
        Me.lblInstruction3.TabIndex = 178
        Me.lblInstruction3.Text = "3) Use the Jog XYZ control to navigate to the limit X,Y or Z in question. You wil" & _
            "l hit the limit sensor, resulting in an ESTOP."
        '
        'lblInstruction1
        '
        Me.lblInstruction1.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstruction1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstruction1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstruction1.Location = New System.Drawing.Point(293, 37)
        Me.lblInstruction1.Name = "lblInstruction1"
        Me.lblInstruction1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstruction1.Size = New System.Drawing.Size(264, 33)
        Me.lblInstruction1.TabIndex = 177
        Me.lblInstruction1.Text = "1) Select the Axis limit of interest using the radio buttons to the left."
        '
        'lblInstructionsHeading
        '
        Me.lblInstructionsHeading.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstructionsHeading.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstructionsHeading.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructionsHeading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstructionsHeading.Location = New System.Drawing.Point(269, 13)
        Me.lblInstructionsHeading.Name = "lblInstructionsHeading"
        Me.lblInstructionsHeading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstructionsHeading.Size = New System.Drawing.Size(288, 17)
        Me.lblInstructionsHeading.TabIndex = 176
        Me.lblInstructionsHeading.Text = "Follow these steps to teach XYZ limits:"
        '
        'lblZMinUnits
        '
        Me.lblZMinUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblZMinUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZMinUnits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZMinUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZMinUnits.Location = New System.Drawing.Point(189, 217)
        Me.lblZMinUnits.Name = "lblZMinUnits"
        Me.lblZMinUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZMinUnits.Size = New System.Drawing.Size(30, 17)
        Me.lblZMinUnits.TabIndex = 175
        Me.lblZMinUnits.Text = "mm"
        '
        'lblZMin
        '
        Me.lblZMin.BackColor = System.Drawing.SystemColors.Control
        Me.lblZMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZMin.Location = New System.Drawing.Point(61, 217)
        Me.lblZMin.Name = "lblZMin"
        Me.lblZMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZMin.Size = New System.Drawing.Size(65, 17)
        Me.lblZMin.TabIndex = 174
        Me.lblZMin.Text = "Z Axis, Min"
        '
        'lblZMaxUnits
        '
        Me.lblZMaxUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblZMaxUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZMaxUnits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZMaxUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZMaxUnits.Location = New System.Drawing.Point(189, 185)
        Me.lblZMaxUnits.Name = "lblZMaxUnits"
        Me.lblZMaxUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZMaxUnits.Size = New System.Drawing.Size(30, 17)
        Me.lblZMaxUnits.TabIndex = 173
        Me.lblZMaxUnits.Text = "mm"
        '
        'lblZMax
        '
        Me.lblZMax.BackColor = System.Drawing.SystemColors.Control
        Me.lblZMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZMax.Location = New System.Drawing.Point(61, 185)
        Me.lblZMax.Name = "lblZMax"
        Me.lblZMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZMax.Size = New System.Drawing.Size(65, 17)
        Me.lblZMax.TabIndex = 172
        Me.lblZMax.Text = "Z Axis, Max"
        '
        'lblYMinUnits
        '
        Me.lblYMinUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblYMinUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYMinUnits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYMinUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYMinUnits.Location = New System.Drawing.Point(189, 145)
        Me.lblYMinUnits.Name = "lblYMinUnits"
        Me.lblYMinUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYMinUnits.Size = New System.Drawing.Size(30, 17)
        Me.lblYMinUnits.TabIndex = 171
        Me.lblYMinUnits.Text = "mm"
        '
        'lblYMin
        '
        Me.lblYMin.BackColor = System.Drawing.SystemColors.Control
        Me.lblYMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYMin.Location = New System.Drawing.Point(61, 145)
        Me.lblYMin.Name = "lblYMin"
        Me.lblYMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYMin.Size = New System.Drawing.Size(65, 17)
        Me.lblYMin.TabIndex = 170
        Me.lblYMin.Text = "Y Axis, Min"
        '
        'lblYMaxUnits
        '
        Me.lblYMaxUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblYMaxUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYMaxUnits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYMaxUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYMaxUnits.Location = New System.Drawing.Point(189, 113)
        Me.lblYMaxUnits.Name = "lblYMaxUnits"
        Me.lblYMaxUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYMaxUnits.Size = New System.Drawing.Size(30, 17)
        Me.lblYMaxUnits.TabIndex = 169
        Me.lblYMaxUnits.Text = "mm"
        '
        'lblYMax
        '
        Me.lblYMax.BackColor = System.Drawing.SystemColors.Control
        Me.lblYMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYMax.Location = New System.Drawing.Point(60, 113)
        Me.lblYMax.Name = "lblYMax"
        Me.lblYMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYMax.Size = New System.Drawing.Size(74, 17)
        Me.lblYMax.TabIndex = 168
        Me.lblYMax.Text = "Y Axis, Max"
        '
        'lblXMinUnits
        '
        Me.lblXMinUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblXMinUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXMinUnits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXMinUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblXMinUnits.Location = New System.Drawing.Point(189, 73)
        Me.lblXMinUnits.Name = "lblXMinUnits"
        Me.lblXMinUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblXMinUnits.Size = New System.Drawing.Size(30, 17)
        Me.lblXMinUnits.TabIndex = 167
        Me.lblXMinUnits.Text = "mm"
        '
        'lblXMin
        '
        Me.lblXMin.BackColor = System.Drawing.SystemColors.Control
        Me.lblXMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblXMin.Location = New System.Drawing.Point(61, 73)
        Me.lblXMin.Name = "lblXMin"
        Me.lblXMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblXMin.Size = New System.Drawing.Size(65, 17)
        Me.lblXMin.TabIndex = 166
        Me.lblXMin.Text = "X Axis, Min"
        '
        'lblXMaxUnits
        '
        Me.lblXMaxUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblXMaxUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXMaxUnits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXMaxUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblXMaxUnits.Location = New System.Drawing.Point(189, 41)
        Me.lblXMaxUnits.Name = "lblXMaxUnits"
        Me.lblXMaxUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblXMaxUnits.Size = New System.Drawing.Size(30, 10)
        Me.lblXMaxUnits.TabIndex = 165
        Me.lblXMaxUnits.Text = "mm"
        '
        'lblXMax
        '
        Me.lblXMax.BackColor = System.Drawing.SystemColors.Control
        Me.lblXMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblXMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblXMax.Location = New System.Drawing.Point(61, 41)
        Me.lblXMax.Name = "lblXMax"
        Me.lblXMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblXMax.Size = New System.Drawing.Size(65, 17)
        Me.lblXMax.TabIndex = 164
        Me.lblXMax.Text = "X Axis, Max"
        '
        'gbSpecialLocation
        '
        Me.gbSpecialLocation.Controls.Add(Me.cmbSpecialLocation)
        Me.gbSpecialLocation.Controls.Add(Me.lblSpecialLocations)
        Me.gbSpecialLocation.Controls.Add(Me.chkSpecialLocation)
        Me.gbSpecialLocation.Location = New System.Drawing.Point(412, 6)
        Me.gbSpecialLocation.Name = "gbSpecialLocation"
        Me.gbSpecialLocation.Size = New System.Drawing.Size(145, 60)
        Me.gbSpecialLocation.TabIndex = 165
        Me.gbSpecialLocation.TabStop = False
        '
        'ControlGUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControlMain)
        Me.Controls.Add(Me._TipHeightFrame_1)
        Me.Controls.Add(Me.frmJog)
        Me.Name = "ControlGUI"
        Me.Size = New System.Drawing.Size(890, 396)
        CType(Me.cmdTeachTip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdTaughtPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCautionMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTeachingHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInstruction4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdRecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDeckPushDir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipHeightFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdConnectUSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdConnect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTeachTip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChoiceDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvlY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstChoices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FrameTeachTip, System.ComponentModel.ISupportInitialize).EndInit()
        Me._FrameTeachTip_2.ResumeLayout(False)
        Me._FrameTeachTip_2.PerformLayout()
        Me._FrameTeachTip_3.ResumeLayout(False)
        Me._FrameTeachTip_3.PerformLayout()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmJog.ResumeLayout(False)
        Me.TabControlMain.ResumeLayout(False)
        Me.TabPageReferenceLoc.ResumeLayout(False)
        Me.TabPageReferenceLoc.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.TabPageDeckLoc.ResumeLayout(False)
        Me.TabPageDeckLoc.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.TabPageDevices.ResumeLayout(False)
        Me.TabPageDevices.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.TabPageArrays.ResumeLayout(False)
        Me.TabPageArrays.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.TabPagePointSeq.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.TabPageXYZLimits.ResumeLayout(False)
        Me.TabPageXYZLimits.PerformLayout()
        Me.gbSpecialLocation.ResumeLayout(False)
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
