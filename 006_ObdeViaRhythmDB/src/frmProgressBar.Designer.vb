<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgressBar
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim BoxAnnotation1 As Infragistics.UltraGauge.Resources.BoxAnnotation = New Infragistics.UltraGauge.Resources.BoxAnnotation
        Dim BoxAnnotation2 As Infragistics.UltraGauge.Resources.BoxAnnotation
        Dim BrushElementGroup1 As Infragistics.UltraGauge.Resources.BrushElementGroup
        Dim ColorStop1 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop2 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop3 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop4 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop5 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop6 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop7 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop8 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop9 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop10 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop11 As Infragistics.UltraGauge.Resources.ColorStop
        Dim ColorStop12 As Infragistics.UltraGauge.Resources.ColorStop
        Dim MultiStopLinearGradientBrushElement1 As Infragistics.UltraGauge.Resources.MultiStopLinearGradientBrushElement
        Dim MultiStopRadialGradientBrushElement1 As Infragistics.UltraGauge.Resources.MultiStopRadialGradientBrushElement
        Dim MultiStopRadialGradientBrushElement2 As Infragistics.UltraGauge.Resources.MultiStopRadialGradientBrushElement
        Dim NumericAxis1 As Infragistics.UltraGauge.Resources.NumericAxis
        Dim RadialGauge3 As Infragistics.UltraGauge.Resources.RadialGauge
        Dim RadialGaugeNeedle1 As Infragistics.UltraGauge.Resources.RadialGaugeNeedle
        Dim RadialGaugeScale2 As Infragistics.UltraGauge.Resources.RadialGaugeScale
        Dim RadialGradientBrushElement1 As Infragistics.UltraGauge.Resources.RadialGradientBrushElement
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim SimpleGradientBrushElement1 As Infragistics.UltraGauge.Resources.SimpleGradientBrushElement = New Infragistics.UltraGauge.Resources.SimpleGradientBrushElement
        Dim SimpleGradientBrushElement2 As Infragistics.UltraGauge.Resources.SimpleGradientBrushElement
        Dim SolidFillBrushElement1 As Infragistics.UltraGauge.Resources.SolidFillBrushElement = New Infragistics.UltraGauge.Resources.SolidFillBrushElement
        BoxAnnotation2 = New Infragistics.UltraGauge.Resources.BoxAnnotation
        Dim SolidFillBrushElement2 As Infragistics.UltraGauge.Resources.SolidFillBrushElement = New Infragistics.UltraGauge.Resources.SolidFillBrushElement
        RadialGauge3 = New Infragistics.UltraGauge.Resources.RadialGauge
        BrushElementGroup1 = New Infragistics.UltraGauge.Resources.BrushElementGroup
        MultiStopRadialGradientBrushElement1 = New Infragistics.UltraGauge.Resources.MultiStopRadialGradientBrushElement
        resources = New System.ComponentModel.ComponentResourceManager(GetType(frmProgressBar))
        ColorStop1 = New Infragistics.UltraGauge.Resources.ColorStop
        ColorStop3 = New Infragistics.UltraGauge.Resources.ColorStop
        ColorStop5 = New Infragistics.UltraGauge.Resources.ColorStop
        Dim SolidFillBrushElement3 As Infragistics.UltraGauge.Resources.SolidFillBrushElement = New Infragistics.UltraGauge.Resources.SolidFillBrushElement
        MultiStopRadialGradientBrushElement2 = New Infragistics.UltraGauge.Resources.MultiStopRadialGradientBrushElement
        ColorStop7 = New Infragistics.UltraGauge.Resources.ColorStop
        ColorStop8 = New Infragistics.UltraGauge.Resources.ColorStop
        ColorStop9 = New Infragistics.UltraGauge.Resources.ColorStop
        ColorStop10 = New Infragistics.UltraGauge.Resources.ColorStop
        ColorStop11 = New Infragistics.UltraGauge.Resources.ColorStop
        ColorStop12 = New Infragistics.UltraGauge.Resources.ColorStop
        Dim SolidFillBrushElement10 As Infragistics.UltraGauge.Resources.SolidFillBrushElement
        Dim SolidFillBrushElement11 As Infragistics.UltraGauge.Resources.SolidFillBrushElement
        Dim SolidFillBrushElement4 As Infragistics.UltraGauge.Resources.SolidFillBrushElement
        Dim SolidFillBrushElement5 As Infragistics.UltraGauge.Resources.SolidFillBrushElement
        Dim TextureBrushElement1 As Infragistics.UltraGauge.Resources.TextureBrushElement = New Infragistics.UltraGauge.Resources.TextureBrushElement
        RadialGaugeScale2 = New Infragistics.UltraGauge.Resources.RadialGaugeScale
        NumericAxis1 = New Infragistics.UltraGauge.Resources.NumericAxis
        SolidFillBrushElement10 = New Infragistics.UltraGauge.Resources.SolidFillBrushElement
        SolidFillBrushElement11 = New Infragistics.UltraGauge.Resources.SolidFillBrushElement
        RadialGaugeNeedle1 = New Infragistics.UltraGauge.Resources.RadialGaugeNeedle
        SimpleGradientBrushElement2 = New Infragistics.UltraGauge.Resources.SimpleGradientBrushElement
        RadialGradientBrushElement1 = New Infragistics.UltraGauge.Resources.RadialGradientBrushElement
        MultiStopLinearGradientBrushElement1 = New Infragistics.UltraGauge.Resources.MultiStopLinearGradientBrushElement
        ColorStop2 = New Infragistics.UltraGauge.Resources.ColorStop
        ColorStop4 = New Infragistics.UltraGauge.Resources.ColorStop
        ColorStop6 = New Infragistics.UltraGauge.Resources.ColorStop
        SolidFillBrushElement4 = New Infragistics.UltraGauge.Resources.SolidFillBrushElement
        SolidFillBrushElement5 = New Infragistics.UltraGauge.Resources.SolidFillBrushElement
        Me.UltraGauge1 = New Infragistics.Win.UltraWinGauge.UltraGauge
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'BoxAnnotation1
        '
        BoxAnnotation1.Bounds = New System.Drawing.Rectangle(20, 3, 210, 15)
        SimpleGradientBrushElement1.EndColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        SimpleGradientBrushElement1.GradientStyle = Infragistics.UltraGauge.Resources.Gradient.DiagonalRight
        SimpleGradientBrushElement1.StartColor = System.Drawing.Color.White
        BoxAnnotation1.BrushElements.Add(SimpleGradientBrushElement1)
        BoxAnnotation1.CornerExtent = 65.0R
        SolidFillBrushElement1.Color = System.Drawing.Color.Black
        BoxAnnotation1.Label.BrushElements.Add(SolidFillBrushElement1)
        BoxAnnotation1.Label.FormatString = "Rhythm       処理中aaaaaaaaaa"
        '
        'BoxAnnotation2
        '
        BoxAnnotation2.Bounds = New System.Drawing.Rectangle(77, 82, 102, 0)
        SolidFillBrushElement2.Color = System.Drawing.Color.Black
        BoxAnnotation2.Label.BrushElements.Add(SolidFillBrushElement2)
        BoxAnnotation2.Label.FormatString = "ボックス注釈"
        '
        'UltraGauge1
        '
        Me.UltraGauge1.Annotations.Add(BoxAnnotation1)
        Me.UltraGauge1.Annotations.Add(BoxAnnotation2)
        Me.UltraGauge1.BackColor = System.Drawing.Color.Transparent
        Me.UltraGauge1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        '
        'MultiStopRadialGradientBrushElement1
        '
        MultiStopRadialGradientBrushElement1.CenterPoint = CType(resources.GetObject("MultiStopRadialGradientBrushElement1.CenterPoint"), System.Drawing.PointF)
        ColorStop1.Color = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        ColorStop3.Color = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ColorStop3.Stop = 0.4758621!
        ColorStop5.Color = System.Drawing.Color.Black
        ColorStop5.Stop = 1.0!
        MultiStopRadialGradientBrushElement1.ColorStops.Add(ColorStop1)
        MultiStopRadialGradientBrushElement1.ColorStops.Add(ColorStop3)
        MultiStopRadialGradientBrushElement1.ColorStops.Add(ColorStop5)
        MultiStopRadialGradientBrushElement1.FocusScales = CType(resources.GetObject("MultiStopRadialGradientBrushElement1.FocusScales"), System.Drawing.PointF)
        SolidFillBrushElement3.Color = System.Drawing.Color.Gray
        SolidFillBrushElement3.RelativeBounds = New System.Drawing.Rectangle(4, 4, 93, 93)
        SolidFillBrushElement3.RelativeBoundsMeasure = Infragistics.UltraGauge.Resources.Measure.Percent
        '
        'MultiStopRadialGradientBrushElement2
        '
        MultiStopRadialGradientBrushElement2.CenterPoint = CType(resources.GetObject("MultiStopRadialGradientBrushElement2.CenterPoint"), System.Drawing.PointF)
        ColorStop7.Color = System.Drawing.Color.Transparent
        ColorStop8.Color = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        ColorStop8.Stop = 0.06206897!
        ColorStop9.Color = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        ColorStop9.Stop = 0.07586207!
        ColorStop10.Color = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        ColorStop10.Stop = 0.1448276!
        ColorStop11.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ColorStop11.Stop = 0.2448276!
        ColorStop12.Color = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer))
        ColorStop12.Stop = 1.0!
        MultiStopRadialGradientBrushElement2.ColorStops.Add(ColorStop7)
        MultiStopRadialGradientBrushElement2.ColorStops.Add(ColorStop8)
        MultiStopRadialGradientBrushElement2.ColorStops.Add(ColorStop9)
        MultiStopRadialGradientBrushElement2.ColorStops.Add(ColorStop10)
        MultiStopRadialGradientBrushElement2.ColorStops.Add(ColorStop11)
        MultiStopRadialGradientBrushElement2.ColorStops.Add(ColorStop12)
        MultiStopRadialGradientBrushElement2.FocusScales = CType(resources.GetObject("MultiStopRadialGradientBrushElement2.FocusScales"), System.Drawing.PointF)
        MultiStopRadialGradientBrushElement2.RelativeBounds = New System.Drawing.Rectangle(4, 4, 93, 93)
        MultiStopRadialGradientBrushElement2.RelativeBoundsMeasure = Infragistics.UltraGauge.Resources.Measure.Percent
        '
        'RadialGauge3.Dial
        '
        BrushElementGroup1.BrushElements.Add(MultiStopRadialGradientBrushElement1)
        BrushElementGroup1.BrushElements.Add(SolidFillBrushElement3)
        BrushElementGroup1.BrushElements.Add(MultiStopRadialGradientBrushElement2)
        RadialGauge3.Dial.BrushElements.Add(BrushElementGroup1)
        '
        'RadialGauge3.OverDial
        '
        TextureBrushElement1.EndColor = System.Drawing.Color.Transparent
        TextureBrushElement1.StartColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        TextureBrushElement1.Texture = Infragistics.UltraGauge.Resources.Texture.VerticalLines2
        RadialGauge3.OverDial.BrushElements.Add(TextureBrushElement1)
        '
        'RadialGauge3.Scales
        '
        NumericAxis1.EndValue = 100
        RadialGaugeScale2.Axes.Add(NumericAxis1)
        RadialGaugeScale2.EndAngle = 415
        RadialGaugeScale2.InnerExtentEnd = 74.0R
        RadialGaugeScale2.InnerExtentStart = 78.0R
        SolidFillBrushElement10.Color = System.Drawing.Color.White
        RadialGaugeScale2.Labels.BrushElements.Add(SolidFillBrushElement10)
        RadialGaugeScale2.Labels.Extent = 68.0R
        RadialGaugeScale2.Labels.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        RadialGaugeScale2.Labels.FormatString = "<DATA_VALUE:0>%"
        RadialGaugeScale2.Labels.Frequency = 10.0R
        RadialGaugeScale2.Labels.Orientation = Infragistics.UltraGauge.Resources.RadialLabelOrientation.CenterHorizontal
        SolidFillBrushElement11.Color = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer))
        RadialGaugeScale2.MajorTickmarks.BrushElements.Add(SolidFillBrushElement11)
        RadialGaugeScale2.MajorTickmarks.EndExtent = 79.0R
        RadialGaugeScale2.MajorTickmarks.EndWidth = 3
        RadialGaugeScale2.MajorTickmarks.Frequency = 10.0R
        RadialGaugeScale2.MajorTickmarks.StartExtent = 75.0R
        RadialGaugeScale2.MajorTickmarks.StartWidth = 3
        RadialGaugeScale2.MajorTickmarks.StrokeElement.Thickness = 0.0R
        SimpleGradientBrushElement2.EndColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        SimpleGradientBrushElement2.GradientStyle = Infragistics.UltraGauge.Resources.Gradient.VerticalCenter
        SimpleGradientBrushElement2.StartColor = System.Drawing.Color.Gainsboro
        RadialGaugeNeedle1.Anchor.BrushElements.Add(SimpleGradientBrushElement2)
        RadialGaugeNeedle1.Anchor.RadiusMeasure = Infragistics.UltraGauge.Resources.Measure.Percent
        RadialGradientBrushElement1.CenterColor = System.Drawing.Color.WhiteSmoke
        RadialGradientBrushElement1.CenterPoint = CType(resources.GetObject("RadialGradientBrushElement1.CenterPoint"), System.Drawing.PointF)
        RadialGradientBrushElement1.FocusScales = CType(resources.GetObject("RadialGradientBrushElement1.FocusScales"), System.Drawing.PointF)
        RadialGradientBrushElement1.SurroundColor = System.Drawing.Color.Gray
        RadialGaugeNeedle1.Anchor.StrokeElement.BrushElements.Add(RadialGradientBrushElement1)
        RadialGaugeNeedle1.Anchor.StrokeElement.Thickness = 2.0R
        MultiStopLinearGradientBrushElement1.Angle = 360.0!
        ColorStop2.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        ColorStop4.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(208, Byte), Integer))
        ColorStop4.Stop = 0.2227979!
        ColorStop6.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ColorStop6.Stop = 1.0!
        MultiStopLinearGradientBrushElement1.ColorStops.Add(ColorStop2)
        MultiStopLinearGradientBrushElement1.ColorStops.Add(ColorStop4)
        MultiStopLinearGradientBrushElement1.ColorStops.Add(ColorStop6)
        RadialGaugeNeedle1.BrushElements.Add(MultiStopLinearGradientBrushElement1)
        RadialGaugeNeedle1.EndExtent = 72.0R
        RadialGaugeNeedle1.EndWidth = 1.0R
        RadialGaugeNeedle1.MidExtent = 0.0R
        RadialGaugeNeedle1.MidWidth = 4.0R
        RadialGaugeNeedle1.StartExtent = -22.0R
        RadialGaugeNeedle1.StartWidth = 5.0R
        RadialGaugeNeedle1.StrokeElement.Thickness = 0.0R
        RadialGaugeNeedle1.Value = 0
        RadialGaugeNeedle1.WidthMeasure = Infragistics.UltraGauge.Resources.Measure.Percent
        RadialGaugeScale2.Markers.Add(RadialGaugeNeedle1)
        SolidFillBrushElement4.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        RadialGaugeScale2.MinorTickmarks.BrushElements.Add(SolidFillBrushElement4)
        RadialGaugeScale2.MinorTickmarks.EndExtent = 78.0R
        RadialGaugeScale2.MinorTickmarks.EndWidth = 1
        RadialGaugeScale2.MinorTickmarks.Frequency = 2.0R
        RadialGaugeScale2.MinorTickmarks.StartExtent = 75.0R
        SolidFillBrushElement5.Color = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(135, Byte), Integer))
        RadialGaugeScale2.MinorTickmarks.StrokeElement.BrushElements.Add(SolidFillBrushElement5)
        RadialGaugeScale2.StartAngle = 125.0R
        RadialGauge3.Scales.Add(RadialGaugeScale2)
        '
        'RadialGauge3
        '
        Me.UltraGauge1.Gauges.Add(RadialGauge3)
        '
        'UltraGauge1
        '
        Me.UltraGauge1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGauge1.Name = "UltraGauge1"
        Me.UltraGauge1.Size = New System.Drawing.Size(250, 250)
        Me.UltraGauge1.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(97, 208)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(62, 26)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'frmProgressBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(286, 276)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.UltraGauge1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProgressBar"
        Me.Text = "frmProgressBar"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Navy
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents UltraGauge1 As Infragistics.Win.UltraWinGauge.UltraGauge
End Class
