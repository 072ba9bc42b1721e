''' <summary>
''' Small symbols drawn beside the keys of a station picture. x and y are drawing units; f scales
''' them to pixels. Each symbol is about 5 units high.
''' </summary>
Module Symbole

    ''' <summary>A lamp: a circle with eight rays.</summary>
    Public Sub Lichtsymbol(ByVal g As Graphics, ByVal x As Single, ByVal y As Single, ByVal f As Single, ByVal mypen As Pen)
        Dim mx As Single = x + 2.5!
        Dim my As Single = y + 2.5!
        g.DrawEllipse(mypen, f * (mx - 1.2!), f * (my - 1.2!), f * 2.4!, f * 2.4!)
        For i As Integer = 0 To 7
            Dim w As Double = i * Math.PI / 4
            g.DrawLine(mypen, f * CSng(mx + 1.7 * Math.Cos(w)), f * CSng(my + 1.7 * Math.Sin(w)), f * CSng(mx + 2.5 * Math.Cos(w)), f * CSng(my + 2.5 * Math.Sin(w)))
        Next
    End Sub

    ''' <summary>A key: a ring with a shaft and two teeth.</summary>
    Public Sub Schluesselsymbol(ByVal g As Graphics, ByVal x As Single, ByVal y As Single, ByVal f As Single, ByVal mypen As Pen)
        g.DrawEllipse(mypen, f * x, f * (y + 1), f * 2.5!, f * 2.5!)
        g.DrawLine(mypen, f * (x + 2.5!), f * (y + 2.25!), f * (x + 7), f * (y + 2.25!))
        g.DrawLine(mypen, f * (x + 5), f * (y + 2.25!), f * (x + 5), f * (y + 3.5!))
        g.DrawLine(mypen, f * (x + 7), f * (y + 2.25!), f * (x + 7), f * (y + 3.5!))
    End Sub

    ''' <summary>A loudspeaker: a small box with a funnel.</summary>
    Public Sub Lautsprechersymbol(ByVal g As Graphics, ByVal x As Single, ByVal y As Single, ByVal f As Single, ByVal mypen As Pen)
        g.DrawRectangle(mypen, f * x, f * (y + 1), f * 1.5!, f * 2)
        g.DrawLine(mypen, f * (x + 1.5!), f * (y + 1), f * (x + 3.5!), f * (y - 0.5!))
        g.DrawLine(mypen, f * (x + 1.5!), f * (y + 3), f * (x + 3.5!), f * (y + 4.5!))
        g.DrawLine(mypen, f * (x + 3.5!), f * (y - 0.5!), f * (x + 3.5!), f * (y + 4.5!))
    End Sub

End Module
