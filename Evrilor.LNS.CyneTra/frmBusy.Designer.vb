<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBusy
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
        Dim C1RectangleShape1 As C1.Win.C1Gauge.C1GaugeSegment = New C1.Win.C1Gauge.C1GaugeSegment
        Dim C1GaugeRange1 As C1.Win.C1Gauge.C1GaugeRange = New C1.Win.C1Gauge.C1GaugeRange
        Dim C1GaugeMarks1 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeMarks2 As C1.Win.C1Gauge.C1GaugeMarks = New C1.Win.C1Gauge.C1GaugeMarks
        Dim C1GaugeLabels1 As C1.Win.C1Gauge.C1GaugeLabels = New C1.Win.C1Gauge.C1GaugeLabels
        Dim C1GaugeSingleMark1 As C1.Win.C1Gauge.C1GaugeSingleMark = New C1.Win.C1Gauge.C1GaugeSingleMark
        Dim C1GaugeSingleLabel1 As C1.Win.C1Gauge.C1GaugeSingleLabel = New C1.Win.C1Gauge.C1GaugeSingleLabel
        Dim C1GaugeRectangle1 As C1.Win.C1Gauge.C1GaugeRectangle = New C1.Win.C1Gauge.C1GaugeRectangle
        Dim C1GaugeRectangle2 As C1.Win.C1Gauge.C1GaugeRectangle = New C1.Win.C1Gauge.C1GaugeRectangle
        Me.lblMessage = New System.Windows.Forms.Label
        Me.C1Gauge = New C1.Win.C1Gauge.C1Gauge
        Me.C1LinearGauge = New C1.Win.C1Gauge.C1LinearGauge
        CType(Me.C1Gauge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(8, 72)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(37, 13)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "+Text"
        '
        'C1Gauge
        '
        Me.C1Gauge.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1Gauge.Gauges.AddRange(New C1.Win.C1Gauge.C1GaugeBase() {Me.C1LinearGauge})
        Me.C1Gauge.Location = New System.Drawing.Point(0, 0)
        Me.C1Gauge.Name = "C1Gauge"
        Me.C1Gauge.Size = New System.Drawing.Size(210, 64)
        Me.C1Gauge.TabIndex = 3
        Me.C1Gauge.ViewTag = 636967285808704023
        '
        'C1LinearGauge
        '
        Me.C1LinearGauge.AxisLength = 0.8
        Me.C1LinearGauge.AxisStart = 0.08
        C1RectangleShape1.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1RectangleShape1.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.Gradient
        C1RectangleShape1.Filling.Color = System.Drawing.Color.White
        C1RectangleShape1.Filling.Color2 = System.Drawing.Color.White
        C1RectangleShape1.Filling.Opacity = 0.2
        C1RectangleShape1.Filling.Opacity2 = 0.8
        C1RectangleShape1.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.Vertical
        C1RectangleShape1.HitTestable = False
        C1RectangleShape1.InnerRadius = 430
        C1RectangleShape1.OuterRadius = 350
        C1RectangleShape1.SweepAngle = 220
        Me.C1LinearGauge.CoverShapes.AddRange(New C1.Win.C1Gauge.C1GaugeBaseShape() {C1RectangleShape1})
        C1GaugeRange1.Border.Color = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(163, Byte), Integer))
        C1GaugeRange1.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.Gradient
        C1GaugeRange1.Filling.Color = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(163, Byte), Integer))
        C1GaugeRange1.Filling.Color2 = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        C1GaugeRange1.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.Vertical
        C1GaugeRange1.Location = 40
        C1GaugeRange1.ToPointerIndex = 100
        C1GaugeRange1.ViewTag = 690033983253748757
        C1GaugeRange1.Width = 40
        C1GaugeMarks1.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeMarks1.Filling.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        C1GaugeMarks1.Interval = 20
        C1GaugeMarks1.Length = 60
        C1GaugeMarks1.Location = 40
        C1GaugeMarks1.ViewTag = 683841510969454887
        C1GaugeMarks1.Width = 1.5
        C1GaugeMarks2.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        C1GaugeMarks2.Filling.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        C1GaugeMarks2.Filling.Opacity = 0.5
        C1GaugeMarks2.Interval = 4
        C1GaugeMarks2.Length = 40
        C1GaugeMarks2.Location = 40
        C1GaugeMarks2.ViewTag = 687500698342680887
        C1GaugeMarks2.Width = 1
        C1GaugeLabels1.Alignment = CType(1, C1.Win.C1Gauge.C1GaugeAlignment)
        C1GaugeLabels1.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        C1GaugeLabels1.FontSize = 10
        C1GaugeLabels1.Interval = 20
        C1GaugeLabels1.Location = 75
        C1GaugeLabels1.ViewTag = 684404461482982204
        C1GaugeSingleMark1.Border.Color = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(204, Byte), Integer))
        C1GaugeSingleMark1.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.Gradient
        C1GaugeSingleMark1.Filling.Color = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer))
        C1GaugeSingleMark1.Filling.Color2 = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(239, Byte), Integer))
        C1GaugeSingleMark1.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.Vertical
        C1GaugeSingleMark1.Length = 20
        C1GaugeSingleMark1.Location = 40
        C1GaugeSingleMark1.OrthogonalOffset = 20
        C1GaugeSingleMark1.PointerIndex = 100
        C1GaugeSingleMark1.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        C1GaugeSingleMark1.Shadow.Opacity = 0.15
        C1GaugeSingleMark1.Shadow.Visible = True
        C1GaugeSingleMark1.ViewTag = 682154280425631815
        C1GaugeSingleMark1.Visible = False
        C1GaugeSingleMark1.Width = 32
        C1GaugeSingleLabel1.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        C1GaugeSingleLabel1.FontSize = 12
        C1GaugeSingleLabel1.Location = 40
        C1GaugeSingleLabel1.OrthogonalOffset = 20
        C1GaugeSingleLabel1.PointerIndex = 100
        C1GaugeSingleLabel1.ViewTag = 682435758059786903
        C1GaugeSingleLabel1.Visible = False
        Me.C1LinearGauge.Decorators.AddRange(New C1.Win.C1Gauge.C1GaugeDecorator() {C1GaugeRange1, C1GaugeMarks1, C1GaugeMarks2, C1GaugeLabels1, C1GaugeSingleMark1, C1GaugeSingleLabel1})
        C1GaugeRectangle1.Border.Color = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(241, Byte), Integer))
        C1GaugeRectangle1.Border.Thickness = 1
        C1GaugeRectangle1.CenterPointX = 0.525
        C1GaugeRectangle1.CornerRadius = 3
        C1GaugeRectangle1.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.Gradient
        C1GaugeRectangle1.Filling.Color = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer))
        C1GaugeRectangle1.Filling.Color2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(241, Byte), Integer))
        C1GaugeRectangle1.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.Vertical
        C1GaugeRectangle1.Height = -1.1
        C1GaugeRectangle1.HitTestable = False
        C1GaugeRectangle1.Width = -1.2
        C1GaugeRectangle2.Border.Color = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(204, Byte), Integer))
        C1GaugeRectangle2.Border.Thickness = 1
        C1GaugeRectangle2.CenterPointX = 0.525
        C1GaugeRectangle2.CornerRadius = 2
        C1GaugeRectangle2.Filling.BrushType = C1.Win.C1Gauge.C1GaugeBrushType.Gradient
        C1GaugeRectangle2.Filling.Color = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(240, Byte), Integer))
        C1GaugeRectangle2.Filling.Color2 = System.Drawing.Color.White
        C1GaugeRectangle2.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.Horizontal
        C1GaugeRectangle2.Gradient.Falloff = CType(1, C1.Win.C1Gauge.C1GaugeGradientFalloff)
        C1GaugeRectangle2.Gradient.Focus = 0.6
        C1GaugeRectangle2.Height = -0.95
        C1GaugeRectangle2.HitTestable = False
        C1GaugeRectangle2.Name = "Face"
        C1GaugeRectangle2.Width = -1.15
        Me.C1LinearGauge.FaceShapes.AddRange(New C1.Win.C1Gauge.C1GaugeBaseShape() {C1GaugeRectangle1, C1GaugeRectangle2})
        Me.C1LinearGauge.Name = "C1LinearGauge"
        Me.C1LinearGauge.Pointer.Alignment = CType(0, C1.Win.C1Gauge.C1GaugeAlignment)
        Me.C1LinearGauge.Pointer.Border.LineStyle = C1.Win.C1Gauge.C1GaugeBorderStyle.None
        Me.C1LinearGauge.Pointer.Filling.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.C1LinearGauge.Pointer.FlipShape = True
        Me.C1LinearGauge.Pointer.Gradient.Direction = C1.Win.C1Gauge.C1GaugeGradientDirection.Horizontal
        Me.C1LinearGauge.Pointer.Length = 35
        Me.C1LinearGauge.Pointer.Offset = 94
        Me.C1LinearGauge.Pointer.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.C1LinearGauge.Pointer.Shadow.Opacity = 0.15
        Me.C1LinearGauge.Pointer.Shadow.Visible = True
        Me.C1LinearGauge.Pointer.Shape = CType(4, C1.Win.C1Gauge.C1GaugePointerShape)
        Me.C1LinearGauge.Pointer.Visible = False
        Me.C1LinearGauge.Pointer.Width = 6
        Me.C1LinearGauge.Viewport.AspectRatio = 7
        Me.C1LinearGauge.ViewTag = 683278560329494928
        '
        'frmBusy
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(210, 15)
        Me.ControlBox = False
        Me.Controls.Add(Me.C1Gauge)
        Me.Controls.Add(Me.lblMessage)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBusy"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "+frmBusy"
        CType(Me.C1Gauge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents C1Gauge As C1.Win.C1Gauge.C1Gauge
    Friend WithEvents C1LinearGauge As C1.Win.C1Gauge.C1LinearGauge

End Class
