'*******************************************************************************
'   スタブ: Microsoft.VisualBasic.PowerPacks (ShapeContainer, LineShape) の代わり
'   PowerPacks はこの環境のどのレジストリにもないため、Main が使うメンバーだけを持つ
'   小さな代替。コンテナはパネルの上に線を描き、線が動くと描き直す。
'*******************************************************************************
Namespace Global.Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' 線を載せるコントロール。背景は透過で、親パネルの背景画像の上に線だけを描く。
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control

        Private _Shapes As New ShapeCollection(Me)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            BackColor = Color.Transparent
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _Shapes
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each wkLine As LineShape In _Shapes
                ' Each line is drawn with a default one-pixel solid pen in BorderColor, while the
                ' library's LineShape also honours BorderWidth and BorderStyle, which this stub
                ' lacks.
                Using wkPen As New Pen(wkLine.BorderColor)
                    e.Graphics.DrawLine(wkPen, wkLine.X1, wkLine.Y1, wkLine.X2, wkLine.Y2)
                End Using
            Next
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of LineShape)

        Private _Container As ShapeContainer

        Public Sub New(ByVal objContainer As ShapeContainer)
            _Container = objContainer
        End Sub

        ''' <summary>
        ''' Only AddRange sets Parent and repaints; the inherited Add, Remove and Clear do neither,
        ''' unlike the library's collection, which ties each added shape to its container.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal wkLines() As LineShape)
            For Each wkLine As LineShape In wkLines
                wkLine.Parent = _Container
            Next
            MyBase.AddRange(wkLines)
            _Container.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' 1本の線分。座標か色が変わると載っているコンテナを描き直す。
    ''' </summary>
    Public Class LineShape
        Private _X1, _Y1, _X2, _Y2 As Integer
        Private _BorderColor As Color = Color.Black

        Friend Parent As ShapeContainer

        Public Property X1 As Integer
            Get
                Return _X1
            End Get
            Set(ByVal value As Integer)
                SetValue(_X1, value)
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _Y1
            End Get
            Set(ByVal value As Integer)
                SetValue(_Y1, value)
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _X2
            End Get
            Set(ByVal value As Integer)
                SetValue(_X2, value)
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _Y2
            End Get
            Set(ByVal value As Integer)
                SetValue(_Y2, value)
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _BorderColor
            End Get
            Set(ByVal value As Color)
                _BorderColor = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        Private Sub SetValue(ByRef wkField As Integer, ByVal value As Integer)
            If wkField <> value Then
                wkField = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End If
        End Sub
    End Class
End Namespace
