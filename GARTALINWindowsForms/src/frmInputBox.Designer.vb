<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputBox
    Inherits GARTALIN.Windows.Forms.FormBasic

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
        Dim DesignerRectTracker1 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputBox))
        Dim cBlendItems1 As GARTALIN.Windows.Forms.cBlendItems = New GARTALIN.Windows.Forms.cBlendItems()
        Dim DesignerRectTracker2 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim DesignerRectTracker3 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Dim cBlendItems2 As GARTALIN.Windows.Forms.cBlendItems = New GARTALIN.Windows.Forms.cBlendItems()
        Dim DesignerRectTracker4 As GARTALIN.Windows.Forms.DesignerRectTracker = New GARTALIN.Windows.Forms.DesignerRectTracker()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnOK = New GARTALIN.Windows.Forms.CButton()
        Me.btnCancel = New GARTALIN.Windows.Forms.CButton()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.LabelControl1 = New GARTALIN.Windows.Forms.Controls.LabelControl()
        Me.TextBoxControl1 = New GARTALIN.Windows.Forms.Controls.TextBoxControl()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMessage, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelControl1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBoxControl1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(519, 101)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 66)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(509, 30)
        Me.Panel1.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DesignerRectTracker1.IsActive = False
        DesignerRectTracker1.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker1.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnOK.CenterPtTracker = DesignerRectTracker1
        cBlendItems1.iColor = New System.Drawing.Color(2) {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems1.iPoint = New Single(2) {0.0!, 0.5!, 1.0!}
        Me.btnOK.ColorFillBlend = cBlendItems1
        Me.btnOK.ColorFillSolid = System.Drawing.Color.GreenYellow
        Me.btnOK.Corners.All = CType(1, Short)
        Me.btnOK.Corners.LowerLeft = CType(1, Short)
        Me.btnOK.Corners.LowerRight = CType(1, Short)
        Me.btnOK.Corners.UpperLeft = CType(1, Short)
        Me.btnOK.Corners.UpperRight = CType(1, Short)
        Me.btnOK.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOK.FillType = GARTALIN.Windows.Forms.CButton.eFillType.Solid
        Me.btnOK.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.btnOK.FocalPoints.CenterPtX = 0.5888889!
        Me.btnOK.FocalPoints.CenterPtY = 0.4666667!
        Me.btnOK.FocalPoints.FocusPtX = 0.0!
        Me.btnOK.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker2.IsActive = False
        DesignerRectTracker2.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker2.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnOK.FocusPtTracker = DesignerRectTracker2
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageIndex = 0
        Me.btnOK.ImageSize = New System.Drawing.Size(16, 16)
        Me.btnOK.Location = New System.Drawing.Point(329, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Padding = New System.Windows.Forms.Padding(2)
        Me.btnOK.Shape = GARTALIN.Windows.Forms.CButton.eShape.Rectangle
        Me.btnOK.SideImage = Nothing
        Me.btnOK.SideImageSize = New System.Drawing.Size(48, 48)
        Me.btnOK.Size = New System.Drawing.Size(90, 30)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.TextMargin = New System.Windows.Forms.Padding(2)
        Me.btnOK.TextShadowShow = False
        Me.btnOK.UseMnemonic = True
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DesignerRectTracker3.IsActive = False
        DesignerRectTracker3.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker3.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnCancel.CenterPtTracker = DesignerRectTracker3
        cBlendItems2.iColor = New System.Drawing.Color(2) {System.Drawing.Color.AliceBlue, System.Drawing.Color.RoyalBlue, System.Drawing.Color.Navy}
        cBlendItems2.iPoint = New Single(2) {0.0!, 0.5!, 1.0!}
        Me.btnCancel.ColorFillBlend = cBlendItems2
        Me.btnCancel.ColorFillSolid = System.Drawing.Color.Tomato
        Me.btnCancel.Corners.All = CType(1, Short)
        Me.btnCancel.Corners.LowerLeft = CType(1, Short)
        Me.btnCancel.Corners.LowerRight = CType(1, Short)
        Me.btnCancel.Corners.UpperLeft = CType(1, Short)
        Me.btnCancel.Corners.UpperRight = CType(1, Short)
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCancel.FillType = GARTALIN.Windows.Forms.CButton.eFillType.Solid
        Me.btnCancel.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.btnCancel.FocalPoints.CenterPtX = 0.4!
        Me.btnCancel.FocalPoints.CenterPtY = 0.4666667!
        Me.btnCancel.FocalPoints.FocusPtX = 0.0!
        Me.btnCancel.FocalPoints.FocusPtY = 0.0!
        DesignerRectTracker4.IsActive = False
        DesignerRectTracker4.TrackerRectangle = CType(resources.GetObject("DesignerRectTracker4.TrackerRectangle"), System.Drawing.RectangleF)
        Me.btnCancel.FocusPtTracker = DesignerRectTracker4
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageSize = New System.Drawing.Size(16, 16)
        Me.btnCancel.Location = New System.Drawing.Point(419, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Padding = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Shape = GARTALIN.Windows.Forms.CButton.eShape.Rectangle
        Me.btnCancel.SideImage = Nothing
        Me.btnCancel.SideImageSize = New System.Drawing.Size(48, 48)
        Me.btnCancel.Size = New System.Drawing.Size(90, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextMargin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.TextShadowShow = False
        Me.btnCancel.UseMnemonic = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 10.25!)
        Me.lblMessage.Location = New System.Drawing.Point(8, 8)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(503, 17)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Message"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSized = False
        Me.LabelControl1.BorderColor = System.Drawing.Color.DimGray
        Me.LabelControl1.BorderThickness = 1.0!
        Me.LabelControl1.BottomBorder = True
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl1.DrawMode = System.Drawing.Text.TextRenderingHint.AntiAlias
        Me.LabelControl1.Image = Nothing
        Me.LabelControl1.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelControl1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.LabelControl1.LabelBorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.LabelControl1.Location = New System.Drawing.Point(5, 59)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(509, 4)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelControl1.TextDirection = GARTALIN.Windows.Forms.Controls.LabelControl.Direction.Horizontal
        '
        'TextBoxControl1
        '
        Me.TextBoxControl1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxControl1.CheckLengthLimit = 0
        Me.TextBoxControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxControl1.ErrorText = Nothing
        Me.TextBoxControl1.Font = New System.Drawing.Font("Tahoma", 10.25!)
        Me.TextBoxControl1.Hint = ""
        Me.TextBoxControl1.HintColor = System.Drawing.Color.Gray
        Me.TextBoxControl1.HintFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBoxControl1.HintLocation = System.Drawing.ContentAlignment.MiddleLeft
        Me.TextBoxControl1.Location = New System.Drawing.Point(8, 31)
        Me.TextBoxControl1.Name = "TextBoxControl1"
        Me.TextBoxControl1.Size = New System.Drawing.Size(503, 24)
        Me.TextBoxControl1.TabIndex = 1
        '
        'frmInputBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 131)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DefaultFormSize = New System.Drawing.Size(650, 381)
        Me.HeaderFont = New System.Drawing.Font("Tahoma", 10.25!, System.Drawing.FontStyle.Bold)
        Me.Name = "frmInputBox"
        Me.ShowHelpButton = False
        Me.ShowMaximizeButton = False
        Me.ShowMinimizeButton = False
        Me.Text = "InputBox"
        Me.Controls.SetChildIndex(Me.TableLayoutPanel1, 0)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnCancel As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents LabelControl1 As GARTALIN.Windows.Forms.Controls.LabelControl
    Friend WithEvents TextBoxControl1 As GARTALIN.Windows.Forms.Controls.TextBoxControl
End Class
