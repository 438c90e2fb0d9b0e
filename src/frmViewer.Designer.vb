<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewer))
        Me.gbLanguage = New System.Windows.Forms.GroupBox
        Me.rbCS = New System.Windows.Forms.RadioButton
        Me.rbVB = New System.Windows.Forms.RadioButton
        Me.gbScope = New System.Windows.Forms.GroupBox
        Me.rbPrivate = New System.Windows.Forms.RadioButton
        Me.rbPublic = New System.Windows.Forms.RadioButton
        Me.cmbAPI = New System.Windows.Forms.ComboBox
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstItems = New System.Windows.Forms.ListBox
        Me.txtSelectedItems = New System.Windows.Forms.TextBox
        Me.txtAddSelected = New System.Windows.Forms.TextBox
        Me.gbAddCopyClear = New System.Windows.Forms.GroupBox
        Me.btnClear = New Glass.GlassButton
        Me.btnCopy = New Glass.GlassButton
        Me.btnAdd = New Glass.GlassButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.wb1 = New System.Windows.Forms.WebBrowser
        Me.btnClose = New Glass.GlassButton
        Me.btnMinimize = New Glass.GlassButton
        Me.lblHeader = New System.Windows.Forms.Label
        Me.lblHost = New System.Windows.Forms.Label
        Me.btnAbout = New Glass.GlassButton
        Me.btnMaximize = New Glass.GlassButton
        Me.btnBack = New Glass.GlassButton
        Me.btnForward = New Glass.GlassButton
        Me.dc4 = New APIViewer12.CustomControls.DividerControl
        Me.dc3 = New APIViewer12.CustomControls.DividerControl
        Me.dc2 = New APIViewer12.CustomControls.DividerControl
        Me.dc1 = New APIViewer12.CustomControls.DividerControl
        Me.gbLanguage.SuspendLayout()
        Me.gbScope.SuspendLayout()
        Me.gbAddCopyClear.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbLanguage
        '
        Me.gbLanguage.BackColor = System.Drawing.Color.Transparent
        Me.gbLanguage.Controls.Add(Me.rbCS)
        Me.gbLanguage.Controls.Add(Me.rbVB)
        Me.gbLanguage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLanguage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gbLanguage.Location = New System.Drawing.Point(31, 82)
        Me.gbLanguage.Name = "gbLanguage"
        Me.gbLanguage.Size = New System.Drawing.Size(243, 100)
        Me.gbLanguage.TabIndex = 4
        Me.gbLanguage.TabStop = False
        Me.gbLanguage.Text = "     Language     "
        '
        'rbCS
        '
        Me.rbCS.AutoSize = True
        Me.rbCS.Location = New System.Drawing.Point(138, 40)
        Me.rbCS.Name = "rbCS"
        Me.rbCS.Size = New System.Drawing.Size(42, 18)
        Me.rbCS.TabIndex = 1
        Me.rbCS.Text = "C#"
        Me.rbCS.UseVisualStyleBackColor = True
        '
        'rbVB
        '
        Me.rbVB.AutoSize = True
        Me.rbVB.Checked = True
        Me.rbVB.Location = New System.Drawing.Point(40, 40)
        Me.rbVB.Name = "rbVB"
        Me.rbVB.Size = New System.Drawing.Size(41, 18)
        Me.rbVB.TabIndex = 0
        Me.rbVB.TabStop = True
        Me.rbVB.Text = "VB"
        Me.rbVB.UseVisualStyleBackColor = True
        '
        'gbScope
        '
        Me.gbScope.BackColor = System.Drawing.Color.Transparent
        Me.gbScope.Controls.Add(Me.rbPrivate)
        Me.gbScope.Controls.Add(Me.rbPublic)
        Me.gbScope.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbScope.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gbScope.Location = New System.Drawing.Point(285, 82)
        Me.gbScope.Name = "gbScope"
        Me.gbScope.Size = New System.Drawing.Size(243, 100)
        Me.gbScope.TabIndex = 5
        Me.gbScope.TabStop = False
        Me.gbScope.Text = "     Scope     "
        '
        'rbPrivate
        '
        Me.rbPrivate.AutoSize = True
        Me.rbPrivate.Location = New System.Drawing.Point(140, 40)
        Me.rbPrivate.Name = "rbPrivate"
        Me.rbPrivate.Size = New System.Drawing.Size(68, 18)
        Me.rbPrivate.TabIndex = 2
        Me.rbPrivate.Text = "Private"
        Me.rbPrivate.UseVisualStyleBackColor = True
        '
        'rbPublic
        '
        Me.rbPublic.AutoSize = True
        Me.rbPublic.Checked = True
        Me.rbPublic.Location = New System.Drawing.Point(31, 40)
        Me.rbPublic.Name = "rbPublic"
        Me.rbPublic.Size = New System.Drawing.Size(61, 18)
        Me.rbPublic.TabIndex = 1
        Me.rbPublic.TabStop = True
        Me.rbPublic.Text = "Public"
        Me.rbPublic.UseVisualStyleBackColor = True
        '
        'cmbAPI
        '
        Me.cmbAPI.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbAPI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAPI.FormattingEnabled = True
        Me.cmbAPI.Items.AddRange(New Object() {"Constants", "Declares", "Subs", "Types"})
        Me.cmbAPI.Location = New System.Drawing.Point(31, 246)
        Me.cmbAPI.Name = "cmbAPI"
        Me.cmbAPI.Size = New System.Drawing.Size(207, 22)
        Me.cmbAPI.TabIndex = 6
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtSearch.Location = New System.Drawing.Point(244, 246)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(282, 22)
        Me.txtSearch.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(100, 229)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 14)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Select Item"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(338, 229)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 14)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Search Lists"
        '
        'lstItems
        '
        Me.lstItems.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lstItems.BackColor = System.Drawing.Color.Orange
        Me.lstItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstItems.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstItems.FormattingEnabled = True
        Me.lstItems.HorizontalScrollbar = True
        Me.lstItems.ItemHeight = 14
        Me.lstItems.Location = New System.Drawing.Point(31, 272)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.ScrollAlwaysVisible = True
        Me.lstItems.Size = New System.Drawing.Size(495, 168)
        Me.lstItems.TabIndex = 10
        '
        'txtSelectedItems
        '
        Me.txtSelectedItems.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtSelectedItems.Location = New System.Drawing.Point(31, 487)
        Me.txtSelectedItems.Multiline = True
        Me.txtSelectedItems.Name = "txtSelectedItems"
        Me.txtSelectedItems.Size = New System.Drawing.Size(497, 122)
        Me.txtSelectedItems.TabIndex = 11
        '
        'txtAddSelected
        '
        Me.txtAddSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAddSelected.Location = New System.Drawing.Point(31, 650)
        Me.txtAddSelected.Multiline = True
        Me.txtAddSelected.Name = "txtAddSelected"
        Me.txtAddSelected.Size = New System.Drawing.Size(497, 122)
        Me.txtAddSelected.TabIndex = 12
        '
        'gbAddCopyClear
        '
        Me.gbAddCopyClear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAddCopyClear.BackColor = System.Drawing.Color.Transparent
        Me.gbAddCopyClear.Controls.Add(Me.btnClear)
        Me.gbAddCopyClear.Controls.Add(Me.btnCopy)
        Me.gbAddCopyClear.Controls.Add(Me.btnAdd)
        Me.gbAddCopyClear.ForeColor = System.Drawing.Color.DarkOrange
        Me.gbAddCopyClear.Location = New System.Drawing.Point(627, 701)
        Me.gbAddCopyClear.Name = "gbAddCopyClear"
        Me.gbAddCopyClear.Size = New System.Drawing.Size(501, 71)
        Me.gbAddCopyClear.TabIndex = 13
        Me.gbAddCopyClear.TabStop = False
        Me.gbAddCopyClear.Text = "     Button Commands     "
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.ForeColor = System.Drawing.Color.DarkOrange
        Me.btnClear.GlowColor = System.Drawing.Color.White
        Me.btnClear.Location = New System.Drawing.Point(385, 27)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(91, 25)
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "Clear"
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.ForeColor = System.Drawing.Color.DarkOrange
        Me.btnCopy.GlowColor = System.Drawing.Color.White
        Me.btnCopy.Location = New System.Drawing.Point(207, 27)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(91, 25)
        Me.btnCopy.TabIndex = 1
        Me.btnCopy.Text = "Copy"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.ForeColor = System.Drawing.Color.DarkOrange
        Me.btnAdd.GlowColor = System.Drawing.Color.White
        Me.btnAdd.Location = New System.Drawing.Point(30, 27)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(91, 25)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Add"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.wb1)
        Me.Panel1.Location = New System.Drawing.Point(545, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(643, 639)
        Me.Panel1.TabIndex = 14
        '
        'wb1
        '
        Me.wb1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb1.Location = New System.Drawing.Point(0, 0)
        Me.wb1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb1.Name = "wb1"
        Me.wb1.ScriptErrorsSuppressed = True
        Me.wb1.Size = New System.Drawing.Size(643, 639)
        Me.wb1.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnClose.BackColor = System.Drawing.Color.Red
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.GlowColor = System.Drawing.Color.White
        Me.btnClose.InnerBorderColor = System.Drawing.Color.DarkRed
        Me.btnClose.Location = New System.Drawing.Point(1149, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.OuterBorderColor = System.Drawing.Color.Red
        Me.btnClose.Size = New System.Drawing.Size(50, 25)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "X"
        '
        'btnMinimize
        '
        Me.btnMinimize.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnMinimize.BackColor = System.Drawing.Color.Orange
        Me.btnMinimize.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinimize.GlowColor = System.Drawing.Color.White
        Me.btnMinimize.InnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMinimize.Location = New System.Drawing.Point(1074, 0)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.OuterBorderColor = System.Drawing.Color.Orange
        Me.btnMinimize.Size = New System.Drawing.Size(36, 25)
        Me.btnMinimize.TabIndex = 16
        Me.btnMinimize.Text = "_"
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHeader.Location = New System.Drawing.Point(1, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(200, 43)
        Me.lblHeader.TabIndex = 17
        Me.lblHeader.Text = "API Viewer12 for .Net"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHost
        '
        Me.lblHost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHost.AutoEllipsis = True
        Me.lblHost.BackColor = System.Drawing.Color.Transparent
        Me.lblHost.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHost.Location = New System.Drawing.Point(545, 32)
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Size = New System.Drawing.Size(643, 18)
        Me.lblHost.TabIndex = 18
        Me.lblHost.Text = "Online Help"
        Me.lblHost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAbout
        '
        Me.btnAbout.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnAbout.BackColor = System.Drawing.Color.Lime
        Me.btnAbout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.GlowColor = System.Drawing.Color.White
        Me.btnAbout.InnerBorderColor = System.Drawing.Color.DarkGreen
        Me.btnAbout.Location = New System.Drawing.Point(1036, 0)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.OuterBorderColor = System.Drawing.Color.Lime
        Me.btnAbout.Size = New System.Drawing.Size(36, 25)
        Me.btnAbout.TabIndex = 19
        Me.btnAbout.Text = "?"
        '
        'btnMaximize
        '
        Me.btnMaximize.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnMaximize.BackColor = System.Drawing.Color.Blue
        Me.btnMaximize.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMaximize.GlowColor = System.Drawing.Color.White
        Me.btnMaximize.Image = Global.APIViewer12.My.Resources.Resources.arrow_out
        Me.btnMaximize.InnerBorderColor = System.Drawing.Color.Blue
        Me.btnMaximize.Location = New System.Drawing.Point(1111, 0)
        Me.btnMaximize.Name = "btnMaximize"
        Me.btnMaximize.OuterBorderColor = System.Drawing.Color.Blue
        Me.btnMaximize.Size = New System.Drawing.Size(36, 25)
        Me.btnMaximize.TabIndex = 20
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.GlowColor = System.Drawing.Color.White
        Me.btnBack.Image = Global.APIViewer12.My.Resources.Resources.arrow_left
        Me.btnBack.Location = New System.Drawing.Point(548, -1)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.OuterBorderColor = System.Drawing.Color.Black
        Me.btnBack.Size = New System.Drawing.Size(36, 25)
        Me.btnBack.TabIndex = 21
        '
        'btnForward
        '
        Me.btnForward.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForward.GlowColor = System.Drawing.Color.White
        Me.btnForward.Image = Global.APIViewer12.My.Resources.Resources.arrow_right
        Me.btnForward.Location = New System.Drawing.Point(585, -1)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.OuterBorderColor = System.Drawing.Color.Black
        Me.btnForward.Size = New System.Drawing.Size(36, 25)
        Me.btnForward.TabIndex = 22
        '
        'dc4
        '
        Me.dc4.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.dc4.BackColor = System.Drawing.Color.Transparent
        Me.dc4.DividerColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dc4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dc4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dc4.Location = New System.Drawing.Point(31, 621)
        Me.dc4.Name = "dc4"
        Me.dc4.Size = New System.Drawing.Size(497, 23)
        Me.dc4.TabIndex = 3
        Me.dc4.Text = "Add, Copy, and Clear"
        '
        'dc3
        '
        Me.dc3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.dc3.BackColor = System.Drawing.Color.Transparent
        Me.dc3.DividerColor = System.Drawing.Color.Black
        Me.dc3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dc3.ForeColor = System.Drawing.Color.Black
        Me.dc3.Location = New System.Drawing.Point(31, 462)
        Me.dc3.Name = "dc3"
        Me.dc3.Size = New System.Drawing.Size(496, 22)
        Me.dc3.TabIndex = 2
        Me.dc3.Text = "Selected API Items"
        '
        'dc2
        '
        Me.dc2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.dc2.BackColor = System.Drawing.Color.Transparent
        Me.dc2.DividerColor = System.Drawing.Color.Black
        Me.dc2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dc2.ForeColor = System.Drawing.Color.Black
        Me.dc2.Location = New System.Drawing.Point(31, 204)
        Me.dc2.Name = "dc2"
        Me.dc2.Size = New System.Drawing.Size(496, 22)
        Me.dc2.TabIndex = 1
        Me.dc2.Text = "Selected Items and Search"
        '
        'dc1
        '
        Me.dc1.BackColor = System.Drawing.Color.Transparent
        Me.dc1.DividerColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dc1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dc1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dc1.Location = New System.Drawing.Point(31, 53)
        Me.dc1.Name = "dc1"
        Me.dc1.Size = New System.Drawing.Size(497, 23)
        Me.dc1.TabIndex = 0
        Me.dc1.Text = "Language and Scope"
        '
        'frmViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.APIViewer12.My.Resources.Resources.backgroundGradient_BOB_1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1200, 786)
        Me.Controls.Add(Me.btnForward)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnMaximize)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.lblHost)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.btnMinimize)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gbAddCopyClear)
        Me.Controls.Add(Me.txtAddSelected)
        Me.Controls.Add(Me.txtSelectedItems)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.cmbAPI)
        Me.Controls.Add(Me.gbScope)
        Me.Controls.Add(Me.gbLanguage)
        Me.Controls.Add(Me.dc4)
        Me.Controls.Add(Me.dc3)
        Me.Controls.Add(Me.dc2)
        Me.Controls.Add(Me.dc1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "API Viewer"
        Me.gbLanguage.ResumeLayout(False)
        Me.gbLanguage.PerformLayout()
        Me.gbScope.ResumeLayout(False)
        Me.gbScope.PerformLayout()
        Me.gbAddCopyClear.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dc1 As APIViewer12.CustomControls.DividerControl
    Friend WithEvents dc2 As APIViewer12.CustomControls.DividerControl
    Friend WithEvents dc3 As APIViewer12.CustomControls.DividerControl
    Friend WithEvents dc4 As APIViewer12.CustomControls.DividerControl
    Friend WithEvents gbLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents rbCS As System.Windows.Forms.RadioButton
    Friend WithEvents rbVB As System.Windows.Forms.RadioButton
    Friend WithEvents gbScope As System.Windows.Forms.GroupBox
    Friend WithEvents rbPrivate As System.Windows.Forms.RadioButton
    Friend WithEvents rbPublic As System.Windows.Forms.RadioButton
    Friend WithEvents cmbAPI As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstItems As System.Windows.Forms.ListBox
    Friend WithEvents txtSelectedItems As System.Windows.Forms.TextBox
    Friend WithEvents txtAddSelected As System.Windows.Forms.TextBox
    Friend WithEvents gbAddCopyClear As System.Windows.Forms.GroupBox
    Friend WithEvents btnClear As Glass.GlassButton
    Friend WithEvents btnCopy As Glass.GlassButton
    Friend WithEvents btnAdd As Glass.GlassButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents wb1 As System.Windows.Forms.WebBrowser
    Friend WithEvents btnClose As Glass.GlassButton
    Friend WithEvents btnMinimize As Glass.GlassButton
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblHost As System.Windows.Forms.Label
    Friend WithEvents btnAbout As Glass.GlassButton
    Friend WithEvents btnMaximize As Glass.GlassButton
    Friend WithEvents btnBack As Glass.GlassButton
    Friend WithEvents btnForward As Glass.GlassButton

End Class
