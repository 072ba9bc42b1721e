' Draws a three-lamp traffic light as a Windows Forms control and keeps the current lamp in
' mStatus. Setting Status to a different value raises StatusChanged and invalidates the control.
' OnPaint then fills a light-gray background and calls DrawLight once per lamp; DrawLight lights
' the lamp that equals Status and dims the others. The Layout handler keeps the height at a third
' of the width, so three round lamps fit side by side.
Option Compare Text

Public Class ampel
    Inherits System.Windows.Forms.Control

    Public Enum TrafficLightStatus As Integer
        statusRed = 1
        statusYellow = 2
        statusGreen = 3
    End Enum

    ''' <summary>
    ''' Green is the default, matching ResetStatus and ShouldSerializeStatus, so a new control shows
    ''' green and the designer writes nothing for it.
    ''' </summary>
    Private mStatus As TrafficLightStatus = TrafficLightStatus.statusGreen

    Public Delegate Sub StatusChangedEventHandler(ByVal NewStatus As TrafficLightStatus)
    Public Event StatusChanged As StatusChangedEventHandler


    Public Sub New()
        MyBase.New()
    End Sub

    Private msngBorderWidth As Single = 1
    Public Property BorderWidth() As Single
        Get
            Return Me.msngBorderWidth
        End Get
        Set(ByVal Value As Single)
            ' Only a real change triggers a repaint.
            If Me.msngBorderWidth <> Value Then
                msngBorderWidth = Value
                MyBase.Invalidate()
            End If
        End Set
    End Property

    Public Property Status() As TrafficLightStatus
        Get
            Dim s As TrafficLightStatus = mStatus
            Return s
        End Get
        Set(ByVal Value As TrafficLightStatus)
            ' An unchanged value neither raises StatusChanged nor repaints; handlers receive the
            ' new value before the control is invalidated.
            If mStatus <> Value Then
                mStatus = Value
                RaiseEvent StatusChanged(mStatus)
                MyBase.Invalidate()
            End If
        End Set
    End Property

    Public Sub ResetStatus()
        Status = TrafficLightStatus.statusGreen
    End Sub
    Public Function ShouldSerializeStatus() As Boolean
        If mStatus = TrafficLightStatus.statusGreen Then
            ' Nothing converted to Boolean is False, so the designer serializes Status only when
            ' it is not green.
            Return Nothing
        Else
            Return True
        End If
    End Function

    Protected Overrides Sub OnPaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(pe)
        Dim grfGraphics As Graphics = pe.Graphics
        Dim rect As Rectangle

        ' Hintergrund ausfüllen
        rect.X = 0
        rect.Y = 0
        rect.Height = Height
        rect.Width = Width
        grfGraphics.FillRectangle(System.Drawing.Brushes.LightGray, rect)

        ' die Lichter zeichnen
        DrawLight(TrafficLightStatus.statusGreen, grfGraphics)
        DrawLight(TrafficLightStatus.statusYellow, grfGraphics)
        DrawLight(TrafficLightStatus.statusRed, grfGraphics)

    End Sub

    Private Sub DrawLight(ByVal LightToDraw As TrafficLightStatus, ByVal grfGraphics As Graphics)
        Dim nTop As Integer
        ' nTop is never assigned, so it stays 0 and each lamp sits at the top edge; for the three
        ' values OnPaint passes, the Select below always replaces this 0.02 left value.
        Dim nLeft As Integer = CInt(Size.Width * 0.02)
        ' With the 3:1 shape kept by ampel_Layout, a 300×100 control gives a diameter of 96 and
        ' lamps at left 3 (red), 102 (yellow) and 201 (green).
        Dim nDiameter As Integer = CInt(Size.Height * 0.96)


        Dim colLightColor As Color
        Dim FillBrush As Brush

        Select Case LightToDraw
            Case TrafficLightStatus.statusRed
                If LightToDraw = Status Then
                    colLightColor = Color.OrangeRed
                Else
                    colLightColor = Color.Maroon
                End If
                nLeft = CInt(Size.Width * 0.01)
            Case TrafficLightStatus.statusYellow
                If LightToDraw = Status Then
                    colLightColor = Color.Yellow
                Else
                    colLightColor = Color.Tan
                End If
                nLeft = CInt(Size.Width * 0.34)
            Case TrafficLightStatus.statusGreen
                If LightToDraw = Status Then
                    colLightColor = Color.LimeGreen
                Else
                    colLightColor = Color.ForestGreen
                End If
                nLeft = CInt(Size.Width * 0.67)
        End Select

        If LightToDraw = Status Then
            FillBrush = New SolidBrush(colLightColor)
        Else
            ' Unlit lamps use their dark colour at alpha 60 of 255, so they show faintly over the
            ' gray background; the brush is disposed right after the fill.
            FillBrush = New SolidBrush(Color.FromArgb(60, colLightColor))
        End If

        grfGraphics.FillEllipse(FillBrush, nLeft, nTop, nDiameter, nDiameter)
        FillBrush.Dispose()

    End Sub

    Private Function Distance(ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal y2 As Integer) As Integer
        Return CInt(Math.Sqrt((((X1 - X2) ^ 2) + ((Y1 - y2) ^ 2))))
    End Function


    Private Sub ampel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Repaints the whole control on resize because every coordinate is a fraction of the
        ' current size.
        Invalidate()
    End Sub

    Private Sub ampel_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles MyBase.Layout
        ' Option Compare Text makes this name check case-insensitive; setting Height triggers
        ' another layout, but with the width unchanged the height is set to the same value again,
        ' e.g. width 300 gives CInt(99.99) = 100.
        If e.AffectedProperty = "Bounds" Then
            Height = CInt(Width * 0.3333)
        End If
    End Sub

End Class
