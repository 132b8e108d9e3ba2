' Stands in for the Visual Basic PowerPacks shapes (Microsoft.VisualBasic.PowerPacks): a ShapeContainer
' control that draws its shapes (lines) on the form, over the parent's background.
Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component

        Friend Owner As ShapeContainer

        Public Property Name As String

        Friend MustOverride Sub Draw(ByVal g As Graphics)

        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A line from (X1, Y1) to (X2, Y2) in the container's pixels.</summary>
    Public Class LineShape
        Inherits Shape

        Private mX1, mY1, mX2, mY2 As Integer

        Public Property X1 As Integer
            Get
                Return mX1
            End Get
            Set(ByVal value As Integer)
                mX1 = value : Changed()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return mY1
            End Get
            Set(ByVal value As Integer)
                mY1 = value : Changed()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return mX2
            End Get
            Set(ByVal value As Integer)
                mX2 = value : Changed()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return mY2
            End Get
            Set(ByVal value As Integer)
                mY2 = value : Changed()
            End Set
        End Property

        ''' <summary>
        ''' This stub always draws with the fixed one-pixel WindowText system pen. The PowerPacks
        ''' LineShape instead draws with its own BorderColor, BorderWidth and BorderStyle settings.
        ''' </summary>
        Friend Overrides Sub Draw(ByVal g As Graphics)
            g.DrawLine(SystemPens.WindowText, mX1, mY1, mX2, mY2)
        End Sub
    End Class

    Public Class ShapeCollection
        Private ReadOnly Owner As ShapeContainer
        Friend ReadOnly Items As New List(Of Shape)

        Friend Sub New(ByVal owner As ShapeContainer)
            Me.Owner = owner
        End Sub

        Public Sub AddRange(ByVal shapes() As Shape)
            For Each S As Shape In shapes
                S.Owner = Owner
                Items.Add(S)
            Next
            Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A see-through control that paints its shapes.</summary>
    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
            Shapes = New ShapeCollection(Me)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each S As Shape In Shapes.Items
                S.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
