Imports System.Drawing.Drawing2D

Namespace Global.Framework.Controls

#Region " GradientMode "
    ''' <summary>
    ''' バーのグラデーションの向き。どの向きも枠線色から中心色へ、中心色から枠線色へと変わる。
    ''' </summary>
    Public Enum GradientMode
        接触点を中心とした放射
        逆対角線
        垂直
        水平
        対角線
    End Enum
#End Region

#Region " XpProgressBar "
    ''' <summary>
    ''' 再生位置を表示するプログレスバー。PositionMin から Position までを塗り、Text を中央に描く。
    ''' </summary>
    Public Class XpProgressBar
        Inherits Control

        ''' <summary>
        ''' Position values share one unit with PositionMin and PositionMax, and OnPaint turns them
        ''' into pixels, so any scale works as long as the maximum is above the minimum.
        ''' </summary>
        Private mintPosition As Integer = 0
        Private mintPositionMin As Integer = 0
        Private mintPositionMax As Integer = 100
        Private mclrBackGround As Color = Color.White
        Private mclrBarBorder As Color = Color.SteelBlue
        Private mclrBarCenter As Color = Color.LightSteelBlue
        Private mclrText As Color = Color.Black
        Private menmGradientStyle As GradientMode = GradientMode.垂直
        ''' <summary>
        ''' Block width in pixels. OnPaint treats 0 as 1.
        ''' </summary>
        Private mbytSteepWidth As Byte = 1
        ''' <summary>
        ''' Gap in pixels between blocks. A value of 0 paints one solid bar and leaves SteepWidth
        ''' unused.
        ''' </summary>
        Private mbytSteepDistance As Byte = 0
        Private mbTextShadow As Boolean = False

        Public Sub New()
            ' The control paints itself entirely in OnPaint into a double buffer, and ResizeRedraw
            ' repaints the whole area after each resize so the bar scales with it.
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

#Region " プロパティ "
        ''' <summary>
        ''' No setter checks ranges. A Position outside PositionMin..PositionMax, or a minimum above
        ''' the maximum, is stored as given and only limited when painting.
        ''' </summary>
        Public Property Position As Integer
            Get
                Return mintPosition
            End Get
            Set(ByVal value As Integer)
                mintPosition = value
                ' Each setter invalidates, so the change appears at the next paint.
                Invalidate()
            End Set
        End Property

        Public Property PositionMin As Integer
            Get
                Return mintPositionMin
            End Get
            Set(ByVal value As Integer)
                mintPositionMin = value
                Invalidate()
            End Set
        End Property

        Public Property PositionMax As Integer
            Get
                Return mintPositionMax
            End Get
            Set(ByVal value As Integer)
                mintPositionMax = value
                Invalidate()
            End Set
        End Property

        Public Property ColorBackGround As Color
            Get
                Return mclrBackGround
            End Get
            Set(ByVal value As Color)
                mclrBackGround = value
                Invalidate()
            End Set
        End Property

        Public Property ColorBarBorder As Color
            Get
                Return mclrBarBorder
            End Get
            Set(ByVal value As Color)
                mclrBarBorder = value
                Invalidate()
            End Set
        End Property

        Public Property ColorBarCenter As Color
            Get
                Return mclrBarCenter
            End Get
            Set(ByVal value As Color)
                mclrBarCenter = value
                Invalidate()
            End Set
        End Property

        Public Property ColorText As Color
            Get
                Return mclrText
            End Get
            Set(ByVal value As Color)
                mclrText = value
                Invalidate()
            End Set
        End Property

        Public Property GradientStyle As GradientMode
            Get
                Return menmGradientStyle
            End Get
            Set(ByVal value As GradientMode)
                menmGradientStyle = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' ブロックの幅。SteepDistance が 0 の時は続いた1本のバーになる。
        ''' </summary>
        Public Property SteepWidth As Byte
            Get
                Return mbytSteepWidth
            End Get
            Set(ByVal value As Byte)
                mbytSteepWidth = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' ブロックとブロックの間隔
        ''' </summary>
        Public Property SteepDistance As Byte
            Get
                Return mbytSteepDistance
            End Get
            Set(ByVal value As Byte)
                mbytSteepDistance = value
                Invalidate()
            End Set
        End Property

        Public Property TextShadow As Boolean
            Get
                Return mbTextShadow
            End Get
            Set(ByVal value As Boolean)
                mbTextShadow = value
                Invalidate()
            End Set
        End Property
#End Region

#Region " 描画 "
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            ' Text is drawn in OnPaint, so a text change must trigger a repaint.
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim rctArea As Rectangle = ClientRectangle
            Using objBack As New SolidBrush(mclrBackGround)
                ' With AllPaintingInWmPaint the background is not erased separately, so this fill
                ' clears the whole client area first.
                g.FillRectangle(objBack, rctArea)
            End Using

            ' 塗る幅は PositionMin から Position までの割合
            Dim intRange As Integer = mintPositionMax - mintPositionMin
            Dim intFill As Integer = 0
            If intRange > 0 Then
                ' Position is clamped into 0..range, then scaled to the width with floating
                ' division and rounded by CInt. Example: width 200, min 0, max 100 and position 30
                ' give 200 * 30 / 100 = 60 pixels, and position 150 gives the full 200. A range of
                ' zero or less leaves the fill at 0, so there is no division by zero.
                intFill = CInt(rctArea.Width * Math.Max(0, Math.Min(intRange, mintPosition - mintPositionMin)) / intRange)
            End If

            ' Nothing is filled, and no brush is built, when the fill or the height is zero.
            If intFill > 0 AndAlso rctArea.Height > 0 Then
                ' The brush spans the whole client area, not just the filled part, so the gradient
                ' stays still while the bar grows. Using disposes it after drawing.
                Using objBrush As Brush = CreateBarBrush(rctArea)
                    If mbytSteepDistance = 0 Then
                        g.FillRectangle(objBrush, rctArea.X, rctArea.Y, intFill, rctArea.Height)
                    Else
                        ' Example: SteepWidth 3 and SteepDistance 2 give a step of 5, so blocks
                        ' start at 0, 5, 10 and so on.
                        Dim intStep As Integer = Math.Max(1, CInt(mbytSteepWidth)) + mbytSteepDistance
                        For intX As Integer = 0 To intFill - 1 Step intStep
                            ' The last block is cut at the fill edge. With a fill of 12, that step
                            ' leaves a block at 10 only 2 pixels wide.
                            g.FillRectangle(objBrush, rctArea.X + intX, rctArea.Y, Math.Min(Math.Max(1, CInt(mbytSteepWidth)), intFill - intX), rctArea.Height)
                        Next
                    End If
                End Using
            End If

            If Text <> "" Then
                Dim fmt As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine
                If mbTextShadow Then
                    Dim rctShadow As Rectangle = rctArea
                    rctShadow.Offset(1, 1)
                    ' The shadow is drawn one pixel down and right in half-transparent black
                    ' before the main text, so the text lies on top of it.
                    TextRenderer.DrawText(g, Text, Font, rctShadow, Color.FromArgb(128, Color.Black), fmt)
                End If
                TextRenderer.DrawText(g, Text, Font, rctArea, mclrText, fmt)
            End If

            ' Calling the base last raises Paint after the bar and text, so handlers draw over
            ' them.
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>
        ''' 枠線色から中心色、中心色から枠線色へと変わるブラシを作る。
        ''' </summary>
        Private Function CreateBarBrush(ByVal rctArea As Rectangle) As Brush
            ' The radial style builds a path from the rectangle, so the center color sits at its
            ' middle and the border color at its edges. The caller disposes the returned brush.
            If menmGradientStyle = GradientMode.接触点を中心とした放射 Then
                Dim objPath As New GraphicsPath
                objPath.AddRectangle(rctArea)
                Dim objRadial As New PathGradientBrush(objPath)
                objRadial.CenterColor = mclrBarCenter
                objRadial.SurroundColors = New Color() {mclrBarBorder}
                Return objRadial
            End If

            Dim enmMode As LinearGradientMode
            Select Case menmGradientStyle
                Case GradientMode.逆対角線
                    enmMode = LinearGradientMode.BackwardDiagonal
                Case GradientMode.水平
                    enmMode = LinearGradientMode.Horizontal
                Case GradientMode.対角線
                    enmMode = LinearGradientMode.ForwardDiagonal
                ' Covers 垂直, the default style, and any other value.
                Case Else
                    enmMode = LinearGradientMode.Vertical
            End Select
            Dim objLinear As New LinearGradientBrush(rctArea, mclrBarBorder, mclrBarCenter, enmMode)
            ' A triangular blend peaking at 0.5 goes from the border color to the center color at
            ' the midpoint and back to the border color, so both ends match.
            objLinear.SetBlendTriangularShape(0.5F)
            Return objLinear
        End Function
#End Region

    End Class
#End Region

End Namespace
