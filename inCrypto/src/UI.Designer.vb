<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UI))
        Me.ctrlUITAB = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCRC32 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMD5 = New System.Windows.Forms.TextBox()
        Me.txtSHA256 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtShA1 = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtFilePath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tabHashes = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.tabAbout = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txtAES = New System.Windows.Forms.TextBox()
        Me.convertAES = New System.Windows.Forms.StatusStrip()
        Me.encodeAES = New System.Windows.Forms.ToolStripStatusLabel()
        Me.decodeAES = New System.Windows.Forms.ToolStripStatusLabel()
        Me.importAES = New System.Windows.Forms.ToolStripStatusLabel()
        Me.exportAES = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tabAES = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.txtBase64 = New System.Windows.Forms.TextBox()
        Me.convertBase64 = New System.Windows.Forms.StatusStrip()
        Me.txtEncode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtDecode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtBase64Import = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtBase64Export = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tabBase64 = New DevComponents.DotNetBar.SuperTabItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtTitle = New System.Windows.Forms.ToolStripLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnLoadFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtHelp = New System.Windows.Forms.ToolStripButton()
        CType(Me.ctrlUITAB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctrlUITAB.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.convertAES.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.convertBase64.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        'ctrlUITAB
        Me.ctrlUITAB.BackColor = System.Drawing.Color.DimGray
        Me.ctrlUITAB.ControlBox.CloseBox.Name = ""
        Me.ctrlUITAB.ControlBox.MenuBox.Name = ""
        Me.ctrlUITAB.ControlBox.Name = ""
        Me.ctrlUITAB.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ctrlUITAB.ControlBox.MenuBox, Me.ctrlUITAB.ControlBox.CloseBox})
        Me.ctrlUITAB.Controls.Add(Me.SuperTabControlPanel6)
        Me.ctrlUITAB.Controls.Add(Me.SuperTabControlPanel3)
        Me.ctrlUITAB.Controls.Add(Me.SuperTabControlPanel2)
        Me.ctrlUITAB.Controls.Add(Me.SuperTabControlPanel1)
        Me.ctrlUITAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlUITAB.FixedTabSize = New System.Drawing.Size(145, 50)
        Me.ctrlUITAB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctrlUITAB.Location = New System.Drawing.Point(0, 25)
        Me.ctrlUITAB.Name = "ctrlUITAB"
        Me.ctrlUITAB.ReorderTabsEnabled = False
        Me.ctrlUITAB.SelectedTabFont = New System.Drawing.Font("Segoe UI Light", 10.0!)
        Me.ctrlUITAB.SelectedTabIndex = 0
        Me.ctrlUITAB.Size = New System.Drawing.Size(611, 262)
        Me.ctrlUITAB.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.ctrlUITAB.TabFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ctrlUITAB.TabIndex = 63
        Me.ctrlUITAB.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabHashes, Me.tabBase64, Me.tabAES, Me.tabAbout})
        Me.ctrlUITAB.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.ctrlUITAB.Text = "System Analysis"
        'SuperTabControlPanel6
        Me.SuperTabControlPanel6.Controls.Add(Me.StatusStrip1)
        Me.SuperTabControlPanel6.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel6.Controls.Add(Me.txtCRC32)
        Me.SuperTabControlPanel6.Controls.Add(Me.Label10)
        Me.SuperTabControlPanel6.Controls.Add(Me.txtMD5)
        Me.SuperTabControlPanel6.Controls.Add(Me.txtSHA256)
        Me.SuperTabControlPanel6.Controls.Add(Me.Label1)
        Me.SuperTabControlPanel6.Controls.Add(Me.Label9)
        Me.SuperTabControlPanel6.Controls.Add(Me.txtShA1)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(147, 0)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(464, 262)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.tabHashes
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(19, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "CRC32 Checksum:"
        'txtCRC32
        Me.txtCRC32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCRC32.BackColor = System.Drawing.Color.White
        Me.txtCRC32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCRC32.Location = New System.Drawing.Point(22, 201)
        Me.txtCRC32.Name = "txtCRC32"
        Me.txtCRC32.ReadOnly = True
        Me.txtCRC32.Size = New System.Drawing.Size(426, 23)
        Me.txtCRC32.TabIndex = 73
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(19, 130)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "SHA256 Checksum:"
        'txtMD5
        Me.txtMD5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMD5.BackColor = System.Drawing.Color.White
        Me.txtMD5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMD5.Location = New System.Drawing.Point(20, 36)
        Me.txtMD5.Name = "txtMD5"
        Me.txtMD5.ReadOnly = True
        Me.txtMD5.Size = New System.Drawing.Size(428, 23)
        Me.txtMD5.TabIndex = 66
        'txtSHA256
        Me.txtSHA256.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSHA256.BackColor = System.Drawing.Color.White
        Me.txtSHA256.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSHA256.Location = New System.Drawing.Point(22, 146)
        Me.txtSHA256.Name = "txtSHA256"
        Me.txtSHA256.ReadOnly = True
        Me.txtSHA256.Size = New System.Drawing.Size(426, 23)
        Me.txtSHA256.TabIndex = 70
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(17, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "MD5 Checksum:"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(19, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "SHA1 Checksum:"
        'txtShA1
        Me.txtShA1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShA1.BackColor = System.Drawing.Color.White
        Me.txtShA1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShA1.Location = New System.Drawing.Point(20, 90)
        Me.txtShA1.Name = "txtShA1"
        Me.txtShA1.ReadOnly = True
        Me.txtShA1.Size = New System.Drawing.Size(428, 23)
        Me.txtShA1.TabIndex = 68
        'StatusStrip1
        Me.StatusStrip1.BackColor = System.Drawing.Color.Transparent
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnLoadFile, Me.txtFilePath})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 240)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(464, 22)
        Me.StatusStrip1.TabIndex = 71
        Me.StatusStrip1.Text = "StatusStrip1"
        'txtFilePath
        Me.txtFilePath.Enabled = False
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(348, 17)
        Me.txtFilePath.Spring = True
        Me.txtFilePath.Text = "No file selected."
        'tabHashes
        Me.tabHashes.AttachedControl = Me.SuperTabControlPanel6
        Me.tabHashes.GlobalItem = False
        Me.tabHashes.Name = "tabHashes"
        Me.tabHashes.Text = "File Hashing"
        'SuperTabControlPanel3
        Me.SuperTabControlPanel3.Controls.Add(Me.Label11)
        Me.SuperTabControlPanel3.Controls.Add(Me.Label12)
        Me.SuperTabControlPanel3.Controls.Add(Me.Label7)
        Me.SuperTabControlPanel3.Controls.Add(Me.Label8)
        Me.SuperTabControlPanel3.Controls.Add(Me.Label5)
        Me.SuperTabControlPanel3.Controls.Add(Me.Label6)
        Me.SuperTabControlPanel3.Controls.Add(Me.Label4)
        Me.SuperTabControlPanel3.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(147, 0)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(464, 262)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.tabAbout
        Me.SuperTabControlPanel3.Text = "inCrypto was written by ElreMex; incorporating code developed by DevComponents LLC & CalleMex."
        'tabAbout
        Me.tabAbout.AttachedControl = Me.SuperTabControlPanel3
        Me.tabAbout.GlobalItem = False
        Me.tabAbout.Name = "tabAbout"
        Me.tabAbout.Text = "About"
        'SuperTabControlPanel2
        Me.SuperTabControlPanel2.Controls.Add(Me.txtAES)
        Me.SuperTabControlPanel2.Controls.Add(Me.convertAES)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(147, 0)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(464, 262)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabAES
        'txtAES
        Me.txtAES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAES.Location = New System.Drawing.Point(0, 0)
        Me.txtAES.Multiline = True
        Me.txtAES.Name = "txtAES"
        Me.txtAES.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAES.Size = New System.Drawing.Size(464, 240)
        Me.txtAES.TabIndex = 3
        'convertAES
        Me.convertAES.BackColor = System.Drawing.Color.Transparent
        Me.convertAES.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.encodeAES, Me.decodeAES, Me.importAES, Me.exportAES})
        Me.convertAES.Location = New System.Drawing.Point(0, 240)
        Me.convertAES.Name = "convertAES"
        Me.convertAES.Size = New System.Drawing.Size(464, 22)
        Me.convertAES.TabIndex = 2
        Me.convertAES.Text = "Encode"
        'encodeAES
        Me.encodeAES.IsLink = True
        Me.encodeAES.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.encodeAES.LinkColor = System.Drawing.Color.Black
        Me.encodeAES.Name = "encodeAES"
        Me.encodeAES.Size = New System.Drawing.Size(47, 17)
        Me.encodeAES.Text = "Encrypt"
        'decodeAES
        Me.decodeAES.IsLink = True
        Me.decodeAES.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.decodeAES.LinkColor = System.Drawing.Color.Black
        Me.decodeAES.Name = "decodeAES"
        Me.decodeAES.Size = New System.Drawing.Size(48, 17)
        Me.decodeAES.Text = "Decrypt"
        'importAES
        Me.importAES.IsLink = True
        Me.importAES.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.importAES.LinkColor = System.Drawing.Color.Black
        Me.importAES.Name = "importAES"
        Me.importAES.Size = New System.Drawing.Size(43, 17)
        Me.importAES.Text = "Import"
        'exportAES
        Me.exportAES.IsLink = True
        Me.exportAES.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.exportAES.LinkColor = System.Drawing.Color.Black
        Me.exportAES.Name = "exportAES"
        Me.exportAES.Size = New System.Drawing.Size(40, 17)
        Me.exportAES.Text = "Export"
        'tabAES
        Me.tabAES.AttachedControl = Me.SuperTabControlPanel2
        Me.tabAES.GlobalItem = False
        Me.tabAES.Name = "tabAES"
        Me.tabAES.Text = "AES Encrpytion"
        'SuperTabControlPanel1
        Me.SuperTabControlPanel1.Controls.Add(Me.txtBase64)
        Me.SuperTabControlPanel1.Controls.Add(Me.convertBase64)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(147, 0)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(464, 262)
        Me.SuperTabControlPanel1.TabIndex = 0
        Me.SuperTabControlPanel1.TabItem = Me.tabBase64
        'txtBase64
        Me.txtBase64.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBase64.Location = New System.Drawing.Point(0, 0)
        Me.txtBase64.Multiline = True
        Me.txtBase64.Name = "txtBase64"
        Me.txtBase64.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBase64.Size = New System.Drawing.Size(464, 240)
        Me.txtBase64.TabIndex = 1
        'convertBase64
        Me.convertBase64.BackColor = System.Drawing.Color.Transparent
        Me.convertBase64.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtEncode, Me.txtDecode, Me.txtBase64Import, Me.txtBase64Export})
        Me.convertBase64.Location = New System.Drawing.Point(0, 240)
        Me.convertBase64.Name = "convertBase64"
        Me.convertBase64.Size = New System.Drawing.Size(464, 22)
        Me.convertBase64.TabIndex = 0
        Me.convertBase64.Text = "Encode"
        'txtEncode
        Me.txtEncode.IsLink = True
        Me.txtEncode.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.txtEncode.LinkColor = System.Drawing.Color.Black
        Me.txtEncode.Name = "txtEncode"
        Me.txtEncode.Size = New System.Drawing.Size(46, 17)
        Me.txtEncode.Text = "Encode"
        'txtDecode
        Me.txtDecode.IsLink = True
        Me.txtDecode.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.txtDecode.LinkColor = System.Drawing.Color.Black
        Me.txtDecode.Name = "txtDecode"
        Me.txtDecode.Size = New System.Drawing.Size(47, 17)
        Me.txtDecode.Text = "Decode"
        'txtBase64Import
        Me.txtBase64Import.IsLink = True
        Me.txtBase64Import.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.txtBase64Import.LinkColor = System.Drawing.Color.Black
        Me.txtBase64Import.Name = "txtBase64Import"
        Me.txtBase64Import.Size = New System.Drawing.Size(43, 17)
        Me.txtBase64Import.Text = "Import"
        'txtBase64Export
        Me.txtBase64Export.IsLink = True
        Me.txtBase64Export.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.txtBase64Export.LinkColor = System.Drawing.Color.Black
        Me.txtBase64Export.Name = "txtBase64Export"
        Me.txtBase64Export.Size = New System.Drawing.Size(40, 17)
        Me.txtBase64Export.Text = "Export"
        'tabBase64
        Me.tabBase64.AttachedControl = Me.SuperTabControlPanel1
        Me.tabBase64.GlobalItem = False
        Me.tabBase64.Name = "tabBase64"
        Me.tabBase64.Text = "Base64 Encoding"
        'ToolStrip1
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtHelp, Me.ToolStripSeparator1, Me.txtTitle})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(611, 25)
        Me.ToolStrip1.TabIndex = 64
        Me.ToolStrip1.Text = "ToolStrip1"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'txtTitle
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(414, 22)
        Me.txtTitle.Text = "Checksums (or hashes) are unique fixed length identifiers for files and strings."
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "inCrpyto (version 0.2)"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(10, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(417, 30)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "inCrypto is a multi-purpose tool for hashing, encoding, decoding, encrypting " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and decrypting data. "
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(10, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(235, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "MD5, SHA-1, SHA-256,CRC-32, Base64, AES"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(10, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(175, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Current supported algorithms:"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 122)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(401, 30)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "inCrypto was written by ElreMex; incorporating code developed by " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DevComponents LLC and CalleMex."
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(10, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 15)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Credits:"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(10, 179)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(410, 30)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Version 0.1 - Initial release" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Version 0.2: - Added CRC-32 support, improved interface, added 'About' t" & _
            "ab."
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(10, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 15)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Changelog:"
        'btnLoadFile
        Me.btnLoadFile.Image = My.Resources.Resources.folder
        Me.btnLoadFile.IsLink = True
        Me.btnLoadFile.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.btnLoadFile.LinkColor = System.Drawing.Color.Black
        Me.btnLoadFile.Name = "btnLoadFile"
        Me.btnLoadFile.Size = New System.Drawing.Size(70, 17)
        Me.btnLoadFile.Text = "Browse..."
        'txtHelp
        Me.txtHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.txtHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.txtHelp.Image = CType(resources.GetObject("txtHelp.Image"), System.Drawing.Image)
        Me.txtHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Size = New System.Drawing.Size(53, 22)
        Me.txtHelp.Text = "Website"
        'UI
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(611, 287)
        Me.Controls.Add(Me.ctrlUITAB)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "UI"
        Me.Text = "inCrypto"
        CType(Me.ctrlUITAB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctrlUITAB.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.SuperTabControlPanel6.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.SuperTabControlPanel3.PerformLayout()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.SuperTabControlPanel2.PerformLayout()
        Me.convertAES.ResumeLayout(False)
        Me.convertAES.PerformLayout()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel1.PerformLayout()
        Me.convertBase64.ResumeLayout(False)
        Me.convertBase64.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ctrlUITAB As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabHashes As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMD5 As System.Windows.Forms.TextBox
    Friend WithEvents txtSHA256 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtShA1 As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabAES As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabBase64 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnLoadFile As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtFilePath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents convertBase64 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtEncode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtDecode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtBase64 As System.Windows.Forms.TextBox
    Friend WithEvents txtBase64Import As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtAES As System.Windows.Forms.TextBox
    Friend WithEvents convertAES As System.Windows.Forms.StatusStrip
    Friend WithEvents encodeAES As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents decodeAES As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents importAES As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtBase64Export As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents exportAES As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCRC32 As System.Windows.Forms.TextBox
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabAbout As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
