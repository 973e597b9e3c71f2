<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBasic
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
        Dim cBlendItems1 As GARTALIN.Windows.Forms.cBlendItems = New GARTALIN.Windows.Forms.cBlendItems()
        Dim DesignerRectTracker1 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim DesignerRectTracker2 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim cBlendItems2 As GARTALIN.Windows.Forms.cBlendItems = New GARTALIN.Windows.Forms.cBlendItems()
        Dim DesignerRectTracker3 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim DesignerRectTracker4 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim cBlendItems3 As GARTALIN.Windows.Forms.cBlendItems = New GARTALIN.Windows.Forms.cBlendItems()
        Dim DesignerRectTracker5 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim DesignerRectTracker6 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim cBlendItems4 As GARTALIN.Windows.Forms.cBlendItems = New GARTALIN.Windows.Forms.cBlendItems()
        Dim DesignerRectTracker7 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim DesignerRectTracker8 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBasic))
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pnlControl = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.pbImage = New System.Windows.Forms.PictureBox()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.btnHelp = New GARTALIN.Windows.Forms.CButton()
        Me.btnMinimize = New GARTALIN.Windows.Forms.CButton()
        Me.btnMaximize = New GARTALIN.Windows.Forms.CButton()
        Me.btnClose = New GARTALIN.Windows.Forms.CButton()
        Me.pnlHeader.SuspendLayout()
        Me.pnlControl.SuspendLayout()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackgroundImage = Global.GARTALIN.Windows.Forms.My.Resources.Resources.Back
        Me.pnlHeader.Controls.Add(Me.pnlControl)
        Me.pnlHeader.Controls.Add(Me.lblFormTitle)
        Me.pnlHeader.Controls.Add(Me.pbImage)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(650, 25)
        Me.pnlHeader.TabIndex = 0
        '
        'pnlControl
        '
        Me.pnlControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlControl.AutoSize = True
        Me.pnlControl.BackColor = System.Drawing.Color.Transparent
        Me.pnlControl.Controls.Add(Me.btnHelp)
        Me.pnlControl.Controls.Add(Me.btnMinimize)
        Me.pnlControl.Controls.Add(Me.btnMaximize)
        Me.pnlControl.Controls.Add(Me.btnClose)
        Me.pnlControl.Location = New System.Drawing.Point(516, 2)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(131, 20)
        Me.pnlControl.TabIndex = 1
        '
        'lblFormTitle
        '
        Me.lblFormTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblFormTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(25, 0)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(625, 25)
        Me.lblFormTitle.TabIndex = 1
        Me.lblFormTitle.Text = "FormBasic"
        Me.lblFormTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbImage
        '
        Me.pbImage.BackColor = System.Drawing.Color.Transparent
        Me.pbImage.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbImage.Location = New System.Drawing.Point(0, 0)
        Me.pbImage.Name = "pbImage"
        Me.pbImage.Size = New System.Drawing.Size(25, 25)
        Me.pbImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbImage.TabIndex = 0
        Me.pbImage.TabStop = False
        '
        'pnlLeft
        '
        Me.pnlLeft.BackgroundImage = Global.GARTALIN.Windows.Forms.My.Resources.Resources.Back
        Me.pnlLeft.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 25)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(5, 351)
        Me.pnlLeft.TabIndex = 0
        '
        'pnlRight
        '
        Me.pnlRight.BackgroundImage = Global.GARTALIN.Windows.Forms.My.Resources.Resources.Back
        Me.pnlRight.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(645, 25)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(5, 351)
        Me.pnlRight.TabIndex = 0
        '
        'pnlFooter
        '
        Me.pnlFooter.BackgroundImage = Global.GARTALIN.Windows.Forms.My.Resources.Resources.Back
        Me.pnlFooter.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 376)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(650, 5)
        Me.pnlFooter.TabIndex = 0
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.BorderColor = System.Drawing.Color.Transparent
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnHelp.CenterPtTracker = DesignerRectTracker1
        cBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems1.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.btnHelp.ColorFillBlend = cBlendItems1
        Me.btnHelp.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.btnHelp.Corners.All = CType(1, Short)
        Me.btnHelp.Corners.LowerLeft = CType(1, Short)
        Me.btnHelp.Corners.LowerRight = CType(1, Short)
        Me.btnHelp.Corners.UpperLeft = CType(1, Short)
        Me.btnHelp.Corners.UpperRight = CType(1, Short)
        Me.btnHelp.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnHelp.FillType = GARTALIN.Windows.Forms.CButton.eFillType.Solid
        Me.btnHelp.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.btnHelp.FocalPoints.CenterPtX = 0!
        Me.btnHelp.FocalPoints.CenterPtY = 0.45!
        Me.btnHelp.FocalPoints.FocusPtX = 0!
        Me.btnHelp.FocalPoints.FocusPtY = 0!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnHelp.FocusPtTracker = DesignerRectTracker2
        Me.btnHelp.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Image = Nothing
        Me.btnHelp.ImageIndex = 0
        Me.btnHelp.ImageSize = New System.Drawing.Size(16, 16)
        Me.btnHelp.Location = New System.Drawing.Point(0, 0)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.btnHelp.Shape = GARTALIN.Windows.Forms.CButton.eShape.Rectangle
        Me.btnHelp.SideImage = Nothing
        Me.btnHelp.SideImageSize = New System.Drawing.Size(48, 48)
        Me.btnHelp.Size = New System.Drawing.Size(30, 20)
        Me.btnHelp.TabIndex = 4
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "?"
        Me.btnHelp.TextMargin = New System.Windows.Forms.Padding(2)
        Me.btnHelp.TextShadowShow = False
        Me.btnHelp.UseMnemonic = True
        '
        'btnMinimize
        '
        Me.btnMinimize.BackColor = System.Drawing.Color.Transparent
        Me.btnMinimize.BorderColor = System.Drawing.Color.Transparent
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnMinimize.CenterPtTracker = DesignerRectTracker3
        cBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems2.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.btnMinimize.ColorFillBlend = cBlendItems2
        Me.btnMinimize.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.btnMinimize.Corners.All = CType(1, Short)
        Me.btnMinimize.Corners.LowerLeft = CType(1, Short)
        Me.btnMinimize.Corners.LowerRight = CType(1, Short)
        Me.btnMinimize.Corners.UpperLeft = CType(1, Short)
        Me.btnMinimize.Corners.UpperRight = CType(1, Short)
        Me.btnMinimize.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMinimize.FillType = GARTALIN.Windows.Forms.CButton.eFillType.Solid
        Me.btnMinimize.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.btnMinimize.FocalPoints.CenterPtX = 0!
        Me.btnMinimize.FocalPoints.CenterPtY = 0.5789474!
        Me.btnMinimize.FocalPoints.FocusPtX = 0!
        Me.btnMinimize.FocalPoints.FocusPtY = 0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnMinimize.FocusPtTracker = DesignerRectTracker4
        Me.btnMinimize.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.btnMinimize.ForeColor = System.Drawing.Color.Black
        Me.btnMinimize.Image = Nothing
        Me.btnMinimize.ImageIndex = 0
        Me.btnMinimize.ImageSize = New System.Drawing.Size(16, 16)
        Me.btnMinimize.Location = New System.Drawing.Point(30, 0)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.btnMinimize.Shape = GARTALIN.Windows.Forms.CButton.eShape.Rectangle
        Me.btnMinimize.SideImage = Nothing
        Me.btnMinimize.SideImageSize = New System.Drawing.Size(48, 48)
        Me.btnMinimize.Size = New System.Drawing.Size(30, 20)
        Me.btnMinimize.TabIndex = 3
        Me.btnMinimize.TabStop = False
        Me.btnMinimize.Text = "_"
        Me.btnMinimize.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMinimize.TextMargin = New System.Windows.Forms.Padding(2)
        Me.btnMinimize.TextShadowShow = False
        Me.btnMinimize.UseMnemonic = True
        '
        'btnMaximize
        '
        Me.btnMaximize.BackColor = System.Drawing.Color.Transparent
        Me.btnMaximize.BorderColor = System.Drawing.Color.Transparent
        DesignerRectTracker5.IsActive = False
        DesignerRectTracker5.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker5.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnMaximize.CenterPtTracker = DesignerRectTracker5
        cBlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems3.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.btnMaximize.ColorFillBlend = cBlendItems3
        Me.btnMaximize.ColorFillSolid = System.Drawing.SystemColors.Control
        Me.btnMaximize.Corners.All = CType(1, Short)
        Me.btnMaximize.Corners.LowerLeft = CType(1, Short)
        Me.btnMaximize.Corners.LowerRight = CType(1, Short)
        Me.btnMaximize.Corners.UpperLeft = CType(1, Short)
        Me.btnMaximize.Corners.UpperRight = CType(1, Short)
        Me.btnMaximize.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMaximize.FillType = GARTALIN.Windows.Forms.CButton.eFillType.Solid
        Me.btnMaximize.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.btnMaximize.FocalPoints.CenterPtX = 0!
        Me.btnMaximize.FocalPoints.CenterPtY = 0.5789474!
        Me.btnMaximize.FocalPoints.FocusPtX = 0!
        Me.btnMaximize.FocalPoints.FocusPtY = 0!
        DesignerRectTracker6.IsActive = False
        DesignerRectTracker6.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker6.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnMaximize.FocusPtTracker = DesignerRectTracker6
        Me.btnMaximize.Font = New System.Drawing.Font("Wingdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnMaximize.ForeColor = System.Drawing.Color.Black
        Me.btnMaximize.Image = Nothing
        Me.btnMaximize.ImageIndex = 0
        Me.btnMaximize.ImageSize = New System.Drawing.Size(16, 16)
        Me.btnMaximize.Location = New System.Drawing.Point(60, 0)
        Me.btnMaximize.Name = "btnMaximize"
        Me.btnMaximize.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.btnMaximize.Shape = GARTALIN.Windows.Forms.CButton.eShape.Rectangle
        Me.btnMaximize.SideImage = Nothing
        Me.btnMaximize.SideImageSize = New System.Drawing.Size(48, 48)
        Me.btnMaximize.Size = New System.Drawing.Size(30, 20)
        Me.btnMaximize.TabIndex = 2
        Me.btnMaximize.TabStop = False
        Me.btnMaximize.Text = "r"
        Me.btnMaximize.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMaximize.TextMargin = New System.Windows.Forms.Padding(2)
        Me.btnMaximize.TextShadowShow = False
        Me.btnMaximize.UseMnemonic = True
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BorderColor = System.Drawing.Color.Transparent
        DesignerRectTracker7.IsActive = False
        DesignerRectTracker7.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker7.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnClose.CenterPtTracker = DesignerRectTracker7
        cBlendItems4.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems4.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.btnClose.ColorFillBlend = cBlendItems4
        Me.btnClose.ColorFillSolid = System.Drawing.Color.Red
        Me.btnClose.Corners.All = CType(1, Short)
        Me.btnClose.Corners.LowerLeft = CType(1, Short)
        Me.btnClose.Corners.LowerRight = CType(1, Short)
        Me.btnClose.Corners.UpperLeft = CType(1, Short)
        Me.btnClose.Corners.UpperRight = CType(1, Short)
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.FillType = GARTALIN.Windows.Forms.CButton.eFillType.Solid
        Me.btnClose.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.btnClose.FocalPoints.CenterPtX = 0!
        Me.btnClose.FocalPoints.CenterPtY = 0.5789474!
        Me.btnClose.FocalPoints.FocusPtX = 0!
        Me.btnClose.FocalPoints.FocusPtY = 0!
        DesignerRectTracker8.IsActive = False
        DesignerRectTracker8.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker8.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnClose.FocusPtTracker = DesignerRectTracker8
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = Nothing
        Me.btnClose.ImageIndex = 0
        Me.btnClose.ImageSize = New System.Drawing.Size(16, 16)
        Me.btnClose.Location = New System.Drawing.Point(90, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(2, 0, 1, 0)
        Me.btnClose.Shape = GARTALIN.Windows.Forms.CButton.eShape.Rectangle
        Me.btnClose.SideImage = Nothing
        Me.btnClose.SideImageSize = New System.Drawing.Size(48, 48)
        Me.btnClose.Size = New System.Drawing.Size(41, 20)
        Me.btnClose.TabIndex = 1
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "X"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextMargin = New System.Windows.Forms.Padding(2)
        Me.btnClose.TextShadowShow = False
        Me.btnClose.UseMnemonic = True
        '
        'FormBasic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 381)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlFooter)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormBasic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.pnlControl.ResumeLayout(False)
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblFormTitle As System.Windows.Forms.Label
    Friend WithEvents btnHelp As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnMinimize As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnMaximize As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnClose As GARTALIN.Windows.Forms.CButton
    Friend WithEvents pnlControl As System.Windows.Forms.Panel

End Class
