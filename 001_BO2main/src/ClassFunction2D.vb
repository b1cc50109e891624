''' <summary>
''' Point2D is a mutable X, Y pair used both as a point and as a vector. Its operators always return
''' new instances, while CopyFrom overwrites the current one. Length feeds Normalized, and both feed
''' AngleTo, which measures a signed angle from this vector to another.
''' </summary>
Public Class ClassFunction2D
    ''' <summary>
    ''' 二次元ポイント定義　X, Y
    ''' </summary>
    <Serializable()>
    Public Class Point2D
        ''' <summary>
        ''' Length threshold: AngleTo returns 0 when both vectors are at most this long.
        ''' </summary>
        Private Const wk As Double = 0.000001 ''極値
        Public X As Double
        Public Y As Double

        Public Sub New(Optional xx As Double = 0, Optional yy As Double = 0)
            X = xx
            Y = yy
        End Sub

        Public Sub New()
            X = 0
            Y = 0
        End Sub

        Public Shared Operator *(a As Point2D, b As Double) As Point2D
            Return New Point2D(a.X * b, a.Y * b)
        End Operator

        Public Shared Operator *(b As Double, a As Point2D) As Point2D
            Return a * b
        End Operator

        Public Shared Operator /(a As Point2D, b As Double) As Point2D
            ' Dividing by zero yields the origin instead of infinities or NaN.
            If b = 0 Then
                Return New Point2D
            End If
            Return New Point2D(a.X / b, a.Y / b)
        End Operator

        Public Shared Operator +(a As Point2D, b As Point2D) As Point2D
            Return New Point2D(a.X + b.X, a.Y + b.Y)
        End Operator

        Public Shared Operator -(a As Point2D, b As Point2D) As Point2D
            Return New Point2D(a.X - b.X, a.Y - b.Y)
        End Operator

        Public Shared Operator -(a As Point2D) As Point2D
            Return New Point2D(-a.X, -a.Y)
        End Operator

        ''ベクトル　
        Friend Function Length() As Double
            Return Math.Sqrt(X * X + Y * Y)
        End Function

        ''単位ベクトル
        Friend Function Normalized() As Point2D
            Dim vv = Length()
            ' A zero vector has no direction, so it normalizes to (0,0).
            If vv = 0 Then Return New Point2D
            Return Me / vv
        End Function

        ''２点間の距離
        Friend Function DistanceTo(p As Point2D) As Double
            Dim v0 = p.X - X
            Dim v1 = p.Y - Y
            Return Math.Sqrt(v0 * v0 + v1 * v1)
        End Function

        Friend Function Rounded(Optional n As Integer = 8) As Point2D
            ' AwayFromZero rounds midpoints outward, so with n=0, 2.5 becomes 3 and -2.5 becomes
            ' -3.
            Dim u = Math.Round(X, n, MidpointRounding.AwayFromZero)
            Dim v = Math.Round(Y, n, MidpointRounding.AwayFromZero)
            Return New Point2D(u, v)
        End Function

        '座標の置き換え
        Friend Sub CopyFrom(v As Point2D)
            ' Mutates this instance in place, so every holder of this reference sees the change.
            X = v.X
            Y = v.Y
        End Sub

        ''２点の角度 V0-V1 （PI:180度)
        Friend Function AngleTo(v As Point2D) As Double
            Dim n0 = Length()
            Dim n1 = v.Length()
            ' If only one vector is zero, d0=d1=0 below, and Sign(0) makes the result 0.
            If (n0 <= wk And n1 <= wk) Then Return 0
            Dim u0 = Normalized()
            Dim u1 = v.Normalized()
            ' d0 is the cosine and d1 the sine (cross product) of the angle from this to v.
            Dim d0 = u0.X * u1.X + u0.Y * u1.Y
            Dim d1 = u0.X * u1.Y - u0.Y * u1.X
            Dim rad As Double
            ' Near-perpendicular case: this avoids dividing by a tiny d0 and gives ±π/2 by the
            ' sign of d1.
            If Math.Abs(d0) <= 0.0001 Then
                rad = Math.Sign(d1) * 3.141592654 / 2
            Else
                rad = Math.Atan(d1 / d0)
            End If
            ' Atan covers only (-π/2, π/2), so π is added when the cosine is negative. For
            ' example, (1,0) to (-1,-1) gives Atan(1)+π = 5π/4, not -3π/4.
            If d1 <= 0 And d0 < -0.0001 Then
                rad = rad + 3.141592654
            ElseIf d1 >= 0 And d0 < -0.0001 Then
                rad = rad + 3.141592654
            End If
            Return rad
        End Function
    End Class

End Class
