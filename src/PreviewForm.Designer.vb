<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreviewForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreviewForm))
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tslblImageInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslblUrlPrefix = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tsbRotLeft = New System.Windows.Forms.ToolStripButton
        Me.tsbRotRight = New System.Windows.Forms.ToolStripButton
        Me.tsbMirror = New System.Windows.Forms.ToolStripButton
        Me.tsbFlip = New System.Windows.Forms.ToolStripButton
        Me.tsbStretch = New System.Windows.Forms.ToolStripButton
        Me.pnlImageContainer = New System.Windows.Forms.Panel
        Me.tsbAbout = New System.Windows.Forms.ToolStripButton
        Me.tslblSeparator = New System.Windows.Forms.ToolStripLabel
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlImageContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'picPreview
        '
        Me.picPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPreview.BackgroundImage = CType(resources.GetObject("picPreview.BackgroundImage"), System.Drawing.Image)
        Me.picPreview.Location = New System.Drawing.Point(16, 56)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(544, 253)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreview.TabIndex = 0
        Me.picPreview.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblImageInfo, Me.tslblUrlPrefix})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 406)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(577, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tslblImageInfo
        '
        Me.tslblImageInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblImageInfo.Name = "tslblImageInfo"
        Me.tslblImageInfo.Overflow = System.Windows.Forms.ToolStripItemOverflow.Always
        Me.tslblImageInfo.Size = New System.Drawing.Size(63, 17)
        Me.tslblImageInfo.Text = "Information"
        Me.tslblImageInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tslblUrlPrefix
        '
        Me.tslblUrlPrefix.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblUrlPrefix.Name = "tslblUrlPrefix"
        Me.tslblUrlPrefix.Size = New System.Drawing.Size(499, 17)
        Me.tslblUrlPrefix.Spring = True
        Me.tslblUrlPrefix.Text = "For updates visit www.imagetools.example"
        Me.tslblUrlPrefix.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbPrint, Me.tsbRotLeft, Me.tsbRotRight, Me.tsbMirror, Me.tsbFlip, Me.tsbStretch, Me.tslblSeparator, Me.tsbAbout})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(577, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "Save"
        '
        'tsbPrint
        '
        Me.tsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrint.Image = CType(resources.GetObject("tsbPrint.Image"), System.Drawing.Image)
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.Visible = False
        '
        'tsbRotLeft
        '
        Me.tsbRotLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRotLeft.Image = CType(resources.GetObject("tsbRotLeft.Image"), System.Drawing.Image)
        Me.tsbRotLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRotLeft.Name = "tsbRotLeft"
        Me.tsbRotLeft.Size = New System.Drawing.Size(23, 22)
        Me.tsbRotLeft.Text = "RotLeft"
        Me.tsbRotLeft.ToolTipText = "Rotate Left"
        '
        'tsbRotRight
        '
        Me.tsbRotRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRotRight.Image = CType(resources.GetObject("tsbRotRight.Image"), System.Drawing.Image)
        Me.tsbRotRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRotRight.Name = "tsbRotRight"
        Me.tsbRotRight.Size = New System.Drawing.Size(23, 22)
        Me.tsbRotRight.Text = "RotRight"
        Me.tsbRotRight.ToolTipText = "Rotate Right"
        '
        'tsbMirror
        '
        Me.tsbMirror.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMirror.Image = CType(resources.GetObject("tsbMirror.Image"), System.Drawing.Image)
        Me.tsbMirror.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMirror.Name = "tsbMirror"
        Me.tsbMirror.Size = New System.Drawing.Size(23, 22)
        Me.tsbMirror.Text = "Mirror"
        '
        'tsbFlip
        '
        Me.tsbFlip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFlip.Image = CType(resources.GetObject("tsbFlip.Image"), System.Drawing.Image)
        Me.tsbFlip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFlip.Name = "tsbFlip"
        Me.tsbFlip.Size = New System.Drawing.Size(23, 22)
        Me.tsbFlip.Text = "Flip"
        '
        'tsbStretch
        '
        Me.tsbStretch.CheckOnClick = True
        Me.tsbStretch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbStretch.Image = CType(resources.GetObject("tsbStretch.Image"), System.Drawing.Image)
        Me.tsbStretch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbStretch.Name = "tsbStretch"
        Me.tsbStretch.Size = New System.Drawing.Size(23, 22)
        Me.tsbStretch.Text = "Fit to Window"
        '
        'pnlImageContainer
        '
        Me.pnlImageContainer.AutoScroll = True
        Me.pnlImageContainer.BackgroundImage = CType(resources.GetObject("pnlImageContainer.BackgroundImage"), System.Drawing.Image)
        Me.pnlImageContainer.Controls.Add(Me.picPreview)
        Me.pnlImageContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageContainer.Location = New System.Drawing.Point(0, 25)
        Me.pnlImageContainer.Name = "pnlImageContainer"
        Me.pnlImageContainer.Size = New System.Drawing.Size(577, 381)
        Me.pnlImageContainer.TabIndex = 5
        '
        'tsbAbout
        '
        Me.tsbAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAbout.Image = CType(resources.GetObject("tsbAbout.Image"), System.Drawing.Image)
        Me.tsbAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAbout.Name = "tsbAbout"
        Me.tsbAbout.Size = New System.Drawing.Size(23, 22)
        Me.tsbAbout.Text = "About"
        '
        'tslblSeparator
        '
        Me.tslblSeparator.Name = "tslblSeparator"
        Me.tslblSeparator.Size = New System.Drawing.Size(13, 22)
        Me.tslblSeparator.Text = "  "
        '
        'PreviewForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 428)
        Me.Controls.Add(Me.pnlImageContainer)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 200)
        Me.Name = "PreviewForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Image Visualizer"
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlImageContainer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tslblImageInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslblUrlPrefix As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlImageContainer As System.Windows.Forms.Panel
    Friend WithEvents tsbRotLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRotRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMirror As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFlip As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbStretch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblSeparator As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbAbout As System.Windows.Forms.ToolStripButton

End Class
