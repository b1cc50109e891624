' Draws line work and text in a caller-chosen world coordinate system, either onto a bitmap shown
' in a PictureBox (clsPicture) or into an EMF metafile file in the temp folder (clsMetafile). Both
' canvases share one workflow: SetPicture creates the surface, pen and font and resets the mapping
' to one world unit per pixel, Window sets the world range and scale factors, the drawing calls
' convert world to pixels and flip Y so values grow upward, and DisposePicture releases the
' Graphics and publishes the result. Line and Daikei are clipped to a limit window by ClipLine,
' while Box and Circle are not. Text goes to helper modules that receive the canvas instance. Two
' small routines turn white pixels of a control's image transparent.
Option Strict On
Option Explicit On
Imports System.Drawing.Printing
Imports System.Math
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel
Imports System.Drawing.Drawing2D

Partial Public Class classGraMod


	'**************************************************
	'２次元座標
	'**************************************************
	Class Coord2D
		''' <summary>
		''' World-space point; both components start at zero.
		''' </summary>
		Public x As Double
		Public y As Double
		Public Sub New()
			x = 0.0#
			y = 0.0#
		End Sub
	End Class


	Partial Public Class clsPicture
		''' <summary>
		''' Coordinate differences at or below this make ClipLine treat a segment as vertical or
		''' horizontal, so it never divides by a near-zero difference.
		''' </summary>
		Public Tolerance As Double = 0.00001#

		''' <summary>
		''' Its size at SetPicture fixes the canvas size, and DisposePicture hands the finished
		''' bitmap to its Image property.
		''' </summary>
		Public _Picture As PictureBox

		Public _Canvas As Bitmap 'Drawing surface.
		Public _Graph As Graphics
		'Physical units X and Y
		Public _Width As Long
		''' <summary>
		''' Pixel size of the canvas; Window divides world spans by these values, and the shape
		''' methods subtract from _Height to flip Y.
		''' </summary>
		Public _Height As Long
		'World coordinate system
		Public _Xmin As Double
		''' <summary>
		''' _Xmin and _Ymin map to the left edge and the bottom edge of the canvas.
		''' </summary>
		Public _Xmax As Double
		Public _Ymin As Double
		Public _Ymax As Double
		'Limit window
		Public _LimitXmin As Double
		''' <summary>
		''' Read only by ClipLine. Window resets it to the world window, so a narrower LimitWindow
		''' must come after Window.
		''' </summary>
		Public _LimitXmax As Double
		Public _LimitYmin As Double
		Public _LimitYmax As Double
		'Scale factors (WorldUnits/phUnits)
		Public _Xscale As Double
		''' <summary>
		''' World units per pixel, so pixel = (world - min) / scale. Example: Window(0, 200, 0, 100)
		''' on a 400x200 canvas gives 0.5 for both, and world (50, 25) maps to pixel (100, 50),
		''' flipped to y = 150.
		''' </summary>
		Public _Yscale As Double
		'Draw properties
		Public _Pen As Pen
		Public _Font As Font
		''' <summary>
		''' The shape methods use only _Pen; _Font and _Color are set here for text drawing.
		''' </summary>
		Public _Color As Brush

		''' <summary>
		''' Must run before any drawing: it resets the mapping to one world unit per pixel and makes
		''' a fresh bitmap and Graphics. A mojiHigh of 0 selects an 8-point font; any other value is
		''' used as the point size.
		''' </summary>
		Public Sub SetPicture(ByVal picture As PictureBox, Optional ByVal mojiHigh As Double = 0)

			_Picture = picture
			_Width = _Picture.Width
			_Height = _Picture.Height
			_Xmin = 0
			_Xmax = _Width
			_Ymin = 0
			_Ymax = _Height
			_Xscale = 1
			_Yscale = 1

			If mojiHigh = 0 Then
				_Pen = New Pen(Color.Black, 1)

                _Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
                _Color = Brushes.Black

			Else
				_Pen = New Pen(Color.Black, 1)
                _Font = New System.Drawing.Font("MS UI Gothic", CType(mojiHigh, Single))
                _Color = Brushes.Black
			End If

			'Objects
			Dim tmpCanvas As New Bitmap(_Picture.Width, _Picture.Height)
			' The bitmap size is fixed now, so a resized PictureBox needs SetPicture again.
			_Canvas = tmpCanvas
			_Graph = Graphics.FromImage(_Canvas)

		End Sub


		''' <summary>
		''' Disposes the Graphics, then shows the bitmap in the PictureBox; drawing after this needs
		''' a new SetPicture.
		''' </summary>
		Public Sub DisposePicture()
			_Graph.Dispose()
			_Picture.Image = _Canvas
		End Sub


		''' <summary>
		''' World units per pixel along X as last set by Window; GetScakeFactorY gives the Y value.
		''' </summary>
		Public Function GetScakeFactorX() As Double
			GetScakeFactorX = _Xscale
		End Function


		Public Function GetScakeFactorY() As Double
			GetScakeFactorY = _Yscale
		End Function


		''' <summary>
		''' Sets both the world and the limit windows and derives the scale factors. Guards change
		''' only locals and sizes: the stored _Xmax and _Ymax keep the caller's values.
		''' </summary>
		Public Sub Window(ByVal xmin As Double, ByVal xmax As Double, _
					  ByVal ymin As Double, ByVal ymax As Double)

			'World coordinate system
			_Xmin = xmin
			_Xmax = xmax
			_Ymin = ymin
			_Ymax = ymax

			'Limit window
			_LimitXmin = xmin
			_LimitXmax = xmax
			_LimitYmin = ymin
			_LimitYmax = ymax

			' A zero-size control would make the scale infinite; forcing one pixel keeps it
			' finite, and this also changes the Y-flip base.
			If _Width = 0 Then
				_Width = 1
			End If

			If _Height = 0 Then
				_Height = 1
			End If

			' Only the local xmax is widened, so _LimitXmax still equals _LimitXmin and clipping
			' then keeps only points on that exact line.
			If xmax - xmin = 0 Then
				xmax = xmin + 1
			End If

			If ymax - ymin = 0 Then
				ymax = ymin + 1
			End If


			'Scale factors (WorldUnits/phUnits)
			_Xscale = (xmax - xmin) / _Width
			_Yscale = (ymax - ymin) / _Height

			' A reversed range (xmax < xmin) gives a negative scale; the tiny positive value makes
			' one world unit span 100000 pixels instead of mirroring the drawing.
			If _Xscale <= 0 Then
				_Xscale = 1 / 100000.0#
			End If

			If _Yscale <= 0 Then
				_Yscale = 1 / 100000.0#
			End If

		End Sub


		''' <summary>
		''' Changes only the clipping rectangle, not the world-to-pixel mapping.
		''' </summary>
		Public Sub LimitWindow( _
						   ByVal xmin As Double, ByVal xmax As Double, _
						   ByVal ymin As Double, ByVal ymax As Double)

			'Limit window
			_LimitXmin = xmin
			_LimitXmax = xmax
			_LimitYmin = ymin
			_LimitYmax = ymax
		End Sub


		' Choose a Pen object to draw lines with.
		Public Sub SetPen(ByVal InPen As Pen)
			' Stores the caller's pen by reference; the previous pen is not disposed here.
			_Pen = InPen
		End Sub

		Public Sub SetColor(ByVal Color As Brush)
			_Color = Color
		End Sub


		''' <summary>
		''' Clips, converts to pixels, flips Y and draws. ClipLine rewrites x1..y2 in place, but
		''' these are ByVal parameters, so the caller's values stay unchanged. A segment that
		''' ClipLine rejects draws nothing.
		''' </summary>
		Public Sub Line( _
					ByVal x1 As Double, ByVal y1 As Double, _
					ByVal x2 As Double, ByVal y2 As Double)

			Dim phX1, phY1, phX2, phY2 As Single
			phX1 = 0
			phY1 = 0
			phX2 = 0
			phY2 = 0

			If ClipLine(x1, y1, x2, y2) = False Then Exit Sub

			'Convert Physical units
			phX1 = CType((x1 - _Xmin) / _Xscale, Single)
			phY1 = CType((y1 - _Ymin) / _Yscale, Single)
			phX2 = CType((x2 - _Xmin) / _Xscale, Single)
			phY2 = CType((y2 - _Ymin) / _Yscale, Single)

			'This is a part to use Y-axis like Basic
			phY1 = _Height - phY1
			phY2 = _Height - phY2

			_Graph.DrawLine(_Pen, phX1, phY1, phX2, phY2)

		End Sub


		''' <summary>
		''' Not clipped, unlike Line. The corners may be given in any order because Abs and Min
		''' normalise them.
		''' </summary>
		Public Sub Box(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)

			Dim phX1, phY1, phX2, phY2 As Single
			Dim phXa, phYa, phWidth, PhHeight As Single
			phX1 = 0
			phY1 = 0
			phX2 = 0
			phY2 = 0
			phXa = 0
			phYa = 0
			phWidth = 0
			PhHeight = 0

			'Convert Physical units
			phX1 = CType((x1 - _Xmin) / _Xscale, Single)
			phY1 = CType((y1 - _Ymin) / _Yscale, Single)
			phX2 = CType((x2 - _Xmin) / _Xscale, Single)
			phY2 = CType((y2 - _Ymin) / _Yscale, Single)

			'This is a part to use Y-axis like Basic
			phY1 = _Height - phY1
			phY2 = _Height - phY2

			' Example: pixel corners (10, 20) and (4, 8) give left 4, top 8, width 6, height 12.
			phWidth = Abs(phX2 - phX1)
			PhHeight = Abs(phY1 - phY2)

			phXa = Min(phX1, phX2)
			phYa = Min(phY1, phY2)

			_Graph.DrawRectangle(_Pen, phXa, phYa, phWidth, PhHeight)

		End Sub

        ''' <summary>
        ''' Draws four clipped lines: a top edge at y1 from x1 to x2, a bottom edge at y2 widened by
        ''' dx on each side, and two slanted sides joining them. Example: (0, 10, 10, 0, 2) gives a
        ''' top from 0 to 10 at y 10 and a bottom from -2 to 12 at y 0.
        ''' </summary>
        Sub Daikei(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal dx As Double)
            Line(x1, y1, x2, y1)
            Line(x1 - dx, y2, x2 + dx, y2)
            Line(x1, y1, x1 - dx, y2)
            Line(x2, y1, x2 + dx, y2)
        End Sub

        ''' <summary>
        ''' Takes two corners of a bounding box but is not clipped. DrawArc uses the vertical pixel
        ''' extent for both width and height, so the result is always a circle; the horizontal
        ''' extent only sets the left edge through Min.
        ''' </summary>
        Public Sub Circle(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)

			Dim phX1, phY1, phX2, phY2 As Single
			Dim phXa, phYa, phWidth, PhHeight As Single
			phX1 = 0
			phY1 = 0
			phX2 = 0
			phY2 = 0
			phXa = 0
			phYa = 0
			phWidth = 0
			PhHeight = 0

			'Convert Physical units
			phX1 = CType((x1 - _Xmin) / _Xscale, Single)
			phY1 = CType((y1 - _Ymin) / _Yscale, Single)
			phX2 = CType((x2 - _Xmin) / _Xscale, Single)
			phY2 = CType((y2 - _Ymin) / _Yscale, Single)

			'This is a part to use Y-axis like Basic
			phY1 = _Height - phY1
			phY2 = _Height - phY2

			phWidth = Abs(phX2 - phX1)
			PhHeight = Abs(phY1 - phY2)

			phXa = Min(phX1, phX2)
			phYa = Min(phY1, phY2)


			_Graph.DrawArc(_Pen, phXa, phYa, PhHeight, PhHeight, 0, 360)

		End Sub


		Public Sub Text( _
					ByVal x1 As Double, ByVal y1 As Double, _
					ByVal txt As String, ByVal High As Single, ByVal Pos As Integer, _
					Optional ByVal Rot As Single = 0)

			' Passes this instance, so the helper works with its current mapping and drawing
			' settings.
			PictureCanvasHelper.DrawText(Me, x1, y1, txt, High, Pos, Rot)
		End Sub


		Public Sub TextTani( _
				 ByVal x1 As Double, ByVal y1 As Double, _
				 ByVal txt As String, ByVal High As Single, ByVal Pos As Integer)

			' Same hand-off as Text but without a rotation argument.
			PictureCanvasHelper.DrawUnitText(Me, x1, y1, txt, High, Pos)
		End Sub


		''' <summary>
		''' Clips the segment in place and returns True when something remains to draw. Both ends
		''' inside leaves it unchanged; both ends outside returns False even if the segment crosses
		''' the window. With exactly one end inside, the crossings are tested against the left,
		''' right, bottom and top limits in that order, and the first one that lies on both the
		''' window and the segment replaces the outside end.
		''' </summary>
		Private Function ClipLine(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double) As Boolean

			Dim Pa, Pb As Boolean
			Dim crossX, crossY As Double
			Dim f As Integer

			Pa = False
			Pb = False
			f = 0
			ClipLine = True

			If (_LimitXmin <= x1 And x1 <= _LimitXmax And _
			 _LimitYmin <= y1 And y1 <= _LimitYmax) Then
				Pa = True
			Else
				Pa = False
			End If

			If (_LimitXmin <= x2 And x2 <= _LimitXmax And _
			 _LimitYmin <= y2 And y2 <= _LimitYmax) Then
				Pb = True
			Else
				Pb = False
			End If

			If Pa = True And Pb = True Then
				Exit Function
			End If

			' f = 1 means the first point is inside and the second outside; f = 2 is the reverse;
			' 0 means both are outside.
			f = 0
			If Pa = True And Pb = False Then
				f = 1
			End If
			If Pa = False And Pb = True Then
				f = 2
			End If

			If f = 0 Then
				ClipLine = False
				Exit Function
			End If

			' Near-vertical segments skip the X-edge tests, because the slope would divide by
			' almost zero.
			If Not (Abs(x2 - x1) <= Tolerance) Then
				crossX = _LimitXmin
				' Example: limits 0..10 on both axes and segment (5, 5)-(15, 5): the left edge
				' gives crossX 0, outside [5, 15], so it is rejected; the right edge gives (10,
				' 5), which is accepted, so x2 becomes 10.
				crossY = (y2 - y1) / (x2 - x1) * (crossX - x1) + y1
				' The Min/Max test keeps only crossings on the segment itself, not on its
				' extension beyond the endpoints.
				If (_LimitYmin <= crossY And crossY <= _LimitYmax) AndAlso _
				   (Min(x1, x2) <= crossX And crossX <= Max(x1, x2)) Then
					Select Case f
						Case 1
							x2 = crossX
							y2 = crossY
						Case 2
							x1 = crossX
							y1 = crossY
					End Select
					Exit Function
				End If

				crossX = _LimitXmax
				crossY = (y2 - y1) / (x2 - x1) * (crossX - x1) + y1
				If (_LimitYmin <= crossY And crossY <= _LimitYmax) AndAlso _
				   (Min(x1, x2) <= crossX And crossX <= Max(x1, x2)) Then
					Select Case f
						Case 1
							x2 = crossX
							y2 = crossY
						Case 2
							x1 = crossX
							y1 = crossY
					End Select
					Exit Function
				End If
			End If

			' Near-horizontal segments skip the Y-edge tests for the same reason.
			If Not (Abs(y2 - y1) <= Tolerance) Then
				crossY = _LimitYmin
				crossX = (x2 - x1) / (y2 - y1) * (crossY - y1) + x1
				If (_LimitXmin <= crossX And crossX <= _LimitXmax) AndAlso _
				   (Min(y1, y2) <= crossY And crossY <= Max(y1, y2)) Then
					Select Case f
						Case 1
							x2 = crossX
							y2 = crossY
						Case 2
							x1 = crossX
							y1 = crossY
					End Select
					Exit Function
				End If

				crossY = _LimitYmax
				crossX = (x2 - x1) / (y2 - y1) * (crossY - y1) + x1
				If (_LimitXmin <= crossX And crossX <= _LimitXmax) AndAlso _
				   (Min(y1, y2) <= crossY And crossY <= Max(y1, y2)) Then
					Select Case f
						Case 1
							x2 = crossX
							y2 = crossY
						Case 2
							x1 = crossX
							y1 = crossY
					End Select
					Exit Function
				End If
			End If

			' Reached when no edge test accepted a crossing, for example when both coordinate
			' differences are within Tolerance.
			ClipLine = False

		End Function


		''' <summary>
		''' Returns the string's size in pixels from TextRenderer, measured on a scratch 1000x1000
		''' bitmap; the drawn text is discarded, and Using disposes both objects.
		''' </summary>
		Public Function strSize(ByVal s As String, ByVal fnt As Font) As System.Drawing.Size
			Using bmp As New Bitmap(1000, 1000), gr As Graphics = Graphics.FromImage(bmp)
				TextRenderer.DrawText(gr, s, fnt, New Point(0, 0), Color.Black)
				strSize = TextRenderer.MeasureText(gr, s, fnt)
			End Using
		End Function

	End Class

	''' <summary>
	''' 条例制定取得用ピクチャクラス
	''' </summary>
	''' <remarks>印刷出力用とモニタ表示用と２種作成して印刷用クラスで描画したイメージをモニタ表示用に渡す</remarks>
	Partial Public Class clsMetafile

		Public Tolerance As Double = 0.00001#
		Public _Graph As System.Drawing.Graphics
		Public _Bmp As Bitmap 'Drawing surface.
		Public _Meta As Imaging.Metafile
		''' <summary>
		''' Canvas sizes are multiplied by WidthScale and font sizes by FontScale. Example: a
		''' 200x100 request becomes a 600x300 canvas.
		''' </summary>
		Public WidthScale As Single = 3
		Public FontScale As Single = 3.3

		'***********************************************************************
		' Private data for the picture
		'***********************************************************************
		'Physical units X and Y
		Public _Width As Integer
		Public _Height As Integer
		'World coordinate system
		Public _Xmin As Double
		Public _Xmax As Double
		Public _Ymin As Double
		Public _Ymax As Double
		'Limit window
		Public _LimitXmin As Double
		Public _LimitXmax As Double
		Public _LimitYmin As Double
		Public _LimitYmax As Double
		'Scale factors (WorldUnits/phUnits)
		Public _Xscale As Double
		Public _Yscale As Double
		'Draw properties
		Public _Pen As Pen
		Public _Font As Font
		Public _Color As Brush

		''' <summary>
		''' Picks a temp file named with a three-digit counter starting at 001, deleting any file
		''' already there. If checking or deleting throws, the counter moves to the next number; the
		''' loop has no upper bound. The chosen name is stored globally for the metafile and for
		''' DisposePicture.
		''' </summary>
		Public Sub SetPicture(ByVal Width As Integer, ByVal Height As Integer, Optional ByVal mojiHigh As Double = 0)

			Dim fileNo As Integer = 1
			Dim fileName As String = ""

			Do
				Try
					fileName = IO.Path.Combine(BochoApp.AppGlobals.TempFolder, "MetaTemp$$$" & Format(fileNo, "000") & ".emf")
					' Dir returns an empty string when the file does not exist, so a missing file
					' ends the loop without a deletion.
					If Dir(fileName, FileAttribute.Normal) <> "" Then
						Kill(fileName)
					End If
				Catch ex As Exception
					fileNo += 1
					Continue Do
				End Try
				Exit Do
			Loop

			BochoApp.AppGlobals.MetaFileName = fileName

			' CInt rounds the scaled size to whole pixels.
			_Width = CInt(Width * WidthScale)
			_Height = CInt(Height * WidthScale)
			_Xmin = 0
			_Xmax = _Width
			_Ymin = 0
			_Ymax = _Height
			_Xscale = 1
			_Yscale = 1


			If mojiHigh = 0 Then
				_Pen = New Pen(Color.Black, 1)
                '　フォントが指定されていない場合は、１０．５ポイント
                _Font = New System.Drawing.Font("MS Sans Serif", CSng(10.5 * FontScale))
                _Color = Brushes.Black
			Else
				_Pen = New Pen(Color.Black, 1)
                _Font = New System.Drawing.Font("MS Sans Serif", CSng(mojiHigh * FontScale))

                _Color = Brushes.Black
			End If

			'Objects
			Dim tmpCanvas As New Bitmap(_Width, _Height)
			' A temporary Graphics on the bitmap supplies the device context the metafile
			' references; it is released and disposed as soon as the metafile exists.
			Dim graMeta As Graphics = Graphics.FromImage(tmpCanvas)
			Dim hDC As IntPtr = graMeta.GetHdc()
			Dim tmpMeta As New Imaging.Metafile(BochoApp.AppGlobals.MetaFileName, hDC, Imaging.EmfType.EmfOnly)
			graMeta.ReleaseHdc(hDC)
			graMeta.Dispose()

			_Bmp = tmpCanvas
            _Meta = tmpMeta
			' All drawing is recorded into the metafile, not the bitmap. Mono's libgdiplus records
			' an empty metafile, so there the drawing goes to the bitmap, which DisposePicture saves.
			_Graph = Graphics.FromImage(If(Type.GetType("Mono.Runtime") Is Nothing, CType(tmpMeta, Image), tmpCanvas))


		End Sub

		''' <summary>
		''' Order matters: the Graphics is flushed and disposed before the metafile so the recording
		''' is complete when the metafile is disposed.
		''' </summary>
		Public Sub DisposePicture()

			_Graph.Flush()
			_Graph.Dispose()
			_Meta.Dispose()
			' Under Mono the file gets PNG content even though its name ends in .emf.
			If Type.GetType("Mono.Runtime") IsNot Nothing Then _Bmp.Save(BochoApp.AppGlobals.MetaFileName, Imaging.ImageFormat.Png)
			_Bmp.Dispose()


		End Sub


		Public Function GetScakeFactorX() As Double
			GetScakeFactorX = _Xscale
		End Function


		Public Function GetScakeFactorY() As Double
			GetScakeFactorY = _Yscale
		End Function


		''' <summary>
		''' Unlike clsPicture.Window, this version has no guards for a zero-size canvas or a zero
		''' span, so a zero span gives a scale of 0.
		''' </summary>
		Public Sub Window( _
						ByVal xmin As Double, ByVal xmax As Double, _
						ByVal ymin As Double, ByVal ymax As Double)

			'World coordinate system
			_Xmin = xmin
			_Xmax = xmax
			_Ymin = ymin
			_Ymax = ymax

			'Limit window
			_LimitXmin = xmin
			_LimitXmax = xmax
			_LimitYmin = ymin
			_LimitYmax = ymax

			'Scale factors (WorldUnits/phUnits)
            _Xscale = (xmax - xmin) / _Width
			_Yscale = (ymax - ymin) / _Height

			' A zero span or a reversed range ends up here. Example: Window(5, 5, 0, 100) makes
			' _Xscale 0, which becomes 0.00001.
			If _Xscale <= 0 Then
				_Xscale = 1 / 100000.0#
			End If

			If _Yscale <= 0 Then
				_Yscale = 1 / 100000.0#
			End If

		End Sub


		''' <summary>
		''' Changes only the clipping rectangle; call it after Window, because Window resets it.
		''' </summary>
		Public Sub LimitWindow( _
						   ByVal xmin As Double, ByVal xmax As Double, _
						   ByVal ymin As Double, ByVal ymax As Double)

			'Limit window
			_LimitXmin = xmin
			_LimitXmax = xmax
			_LimitYmin = ymin
			_LimitYmax = ymax
		End Sub


		' Choose a Pen object to draw lines with.
		Public Sub SetPen(ByVal InPen As Pen)
			_Pen = InPen
		End Sub

		Public Sub SetColor(ByVal Color As Brush)
			_Color = Color
		End Sub


		''' <summary>
		''' Works as clsPicture.Line; _Height here already includes WidthScale.
		''' </summary>
		Public Sub Line( _
					ByVal x1 As Double, ByVal y1 As Double, _
					ByVal x2 As Double, ByVal y2 As Double)

			Dim phX1, phY1, phX2, phY2 As Single
			phX1 = 0
			phY1 = 0
			phX2 = 0
			phY2 = 0

			If ClipLine(x1, y1, x2, y2) = False Then Exit Sub

			'Convert Physical units
			phX1 = CType((x1 - _Xmin) / _Xscale, Single)
			phY1 = CType((y1 - _Ymin) / _Yscale, Single)
			phX2 = CType((x2 - _Xmin) / _Xscale, Single)
			phY2 = CType((y2 - _Ymin) / _Yscale, Single)

			'This is a part to use Y-axis like Basic
			phY1 = _Height - phY1
			phY2 = _Height - phY2

			_Graph.DrawLine(_Pen, phX1, phY1, phX2, phY2)

		End Sub


		Public Sub Box(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)

			Dim phX1, phY1, phX2, phY2 As Single
			Dim phXa, phYa, phWidth, PhHeight As Single
			phX1 = 0
			phY1 = 0
			phX2 = 0
			phY2 = 0
			phXa = 0
			phYa = 0
			phWidth = 0
			PhHeight = 0

			'Convert Physical units
			phX1 = CType((x1 - _Xmin) / _Xscale, Single)
			phY1 = CType((y1 - _Ymin) / _Yscale, Single)
			phX2 = CType((x2 - _Xmin) / _Xscale, Single)
			phY2 = CType((y2 - _Ymin) / _Yscale, Single)

			'This is a part to use Y-axis like Basic
			phY1 = _Height - phY1
			phY2 = _Height - phY2

			phWidth = Abs(phX2 - phX1)
			PhHeight = Abs(phY1 - phY2)

			phXa = Min(phX1, phX2)
			phYa = Min(phY1, phY2)

			_Graph.DrawRectangle(_Pen, phXa, phYa, phWidth, PhHeight)

		End Sub

        ''' <summary>
        ''' Same four-line outline as clsPicture.Daikei, with each side clipped through Line.
        ''' </summary>
        Sub Daikei(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal dx As Double)

            Line(x1, y1, x2, y1)
            Line(x1 - dx, y2, x2 + dx, y2)
            Line(x1, y1, x1 - dx, y2)
            Line(x2, y1, x2 + dx, y2)

        End Sub


        ''' <summary>
        ''' As in clsPicture.Circle, the vertical extent sets the diameter and the shape is not
        ''' clipped.
        ''' </summary>
        Public Sub Circle(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)

			Dim phX1, phY1, phX2, phY2 As Single
			Dim phXa, phYa, phWidth, PhHeight As Single
			phX1 = 0
			phY1 = 0
			phX2 = 0
			phY2 = 0
			phXa = 0
			phYa = 0
			phWidth = 0
			PhHeight = 0

			'Convert Physical units
			phX1 = CType((x1 - _Xmin) / _Xscale, Single)
			phY1 = CType((y1 - _Ymin) / _Yscale, Single)
			phX2 = CType((x2 - _Xmin) / _Xscale, Single)
			phY2 = CType((y2 - _Ymin) / _Yscale, Single)

			'This is a part to use Y-axis like Basic
			phY1 = _Height - phY1
			phY2 = _Height - phY2

			phWidth = Abs(phX2 - phX1)
			PhHeight = Abs(phY1 - phY2)

			phXa = Min(phX1, phX2)
			phYa = Min(phY1, phY2)


			_Graph.DrawArc(_Pen, phXa, phYa, PhHeight, PhHeight, 0, 360)

		End Sub


		Public Sub Text( _
					ByVal x1 As Double, ByVal y1 As Double, _
					ByVal txt As String, ByVal High As Single, ByVal Pos As Integer, _
					Optional ByVal Rot As Single = 0)

			MetafileCanvasHelper.DrawText(Me, x1, y1, txt, High, Pos, Rot)

		End Sub


		Public Sub TextTate( _
					ByVal x1 As Double, ByVal y1 As Double, _
					ByVal txt As String, ByVal High As Single, ByVal Pos As Integer, _
					Optional ByVal Rot As Single = 0)

			' Sends the same arguments as Text to the helper's rotated-text routine.
			MetafileCanvasHelper.DrawRotatedText(Me, x1, y1, txt, High, Pos, Rot)
		End Sub

		Public Sub TextTani( _
					Byval x1 As double, Byval y1 As double, _
					Byval txt As String, Byval High As single, Byval Pos As Integer)

			MetafileCanvasHelper.DrawUnitText(Me, x1, y1, txt, High, Pos)

		End Sub


		''' <summary>
		''' Same in-place clipping as clsPicture.ClipLine, working against this class's limit
		''' fields.
		''' </summary>
		Private Function ClipLine(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double) As Boolean

			Dim Pa, Pb As Boolean
			Dim crossX, crossY As Double
			Dim f As Integer

			Pa = False
			Pb = False
			f = 0
			ClipLine = True

			If (_LimitXmin <= x1 And x1 <= _LimitXmax And _
			 _LimitYmin <= y1 And y1 <= _LimitYmax) Then
				Pa = True
			Else
				Pa = False
			End If

			If (_LimitXmin <= x2 And x2 <= _LimitXmax And _
			 _LimitYmin <= y2 And y2 <= _LimitYmax) Then
				Pb = True
			Else
				Pb = False
			End If

			If Pa = True And Pb = True Then
				Exit Function
			End If

			f = 0
			If Pa = True And Pb = False Then
				f = 1
			End If
			If Pa = False And Pb = True Then
				f = 2
			End If

			If f = 0 Then
				ClipLine = False
				Exit Function
			End If

			If Not (Abs(x2 - x1) <= Tolerance) Then
				crossX = _LimitXmin
				crossY = (y2 - y1) / (x2 - x1) * (crossX - x1) + y1
				If (_LimitYmin <= crossY And crossY <= _LimitYmax) AndAlso _
				   (Min(x1, x2) <= crossX And crossX <= Max(x1, x2)) Then
					Select Case f
						Case 1
							x2 = crossX
							y2 = crossY
						Case 2
							x1 = crossX
							y1 = crossY
					End Select
					Exit Function
				End If

				crossX = _LimitXmax
				crossY = (y2 - y1) / (x2 - x1) * (crossX - x1) + y1
				If (_LimitYmin <= crossY And crossY <= _LimitYmax) AndAlso _
				   (Min(x1, x2) <= crossX And crossX <= Max(x1, x2)) Then
					Select Case f
						Case 1
							x2 = crossX
							y2 = crossY
						Case 2
							x1 = crossX
							y1 = crossY
					End Select
					Exit Function
				End If
			End If

			If Not (Abs(y2 - y1) <= Tolerance) Then
				crossY = _LimitYmin
				crossX = (x2 - x1) / (y2 - y1) * (crossY - y1) + x1
				If (_LimitXmin <= crossX And crossX <= _LimitXmax) AndAlso _
				   (Min(y1, y2) <= crossY And crossY <= Max(y1, y2)) Then
					Select Case f
						Case 1
							x2 = crossX
							y2 = crossY
						Case 2
							x1 = crossX
							y1 = crossY
					End Select
					Exit Function
				End If

				crossY = _LimitYmax
				crossX = (x2 - x1) / (y2 - y1) * (crossY - y1) + x1
				If (_LimitXmin <= crossX And crossX <= _LimitXmax) AndAlso _
				   (Min(y1, y2) <= crossY And crossY <= Max(y1, y2)) Then
					Select Case f
						Case 1
							x2 = crossX
							y2 = crossY
						Case 2
							x1 = crossX
							y1 = crossY
					End Select
					Exit Function
				End If
			End If

			ClipLine = False

		End Function


		''' <summary>
		''' With no font given, measures with _Font, which FontScale has already enlarged, so the
		''' sizes match the scaled canvas.
		''' </summary>
		Public Function strSize(ByVal s As String, Optional ByVal fnt As Font = Nothing) As System.Drawing.Size
			If IsNothing(fnt) Then fnt = Me._Font
			Using bmp As New Bitmap(1000, 1000), gr As Graphics = Graphics.FromImage(bmp)
                TextRenderer.DrawText(gr, s, fnt, New Point(0, 0), Color.Black)
                strSize = TextRenderer.MeasureText(gr, s, fnt)
			End Using
		End Function

	End Class


    Public Sub DrawRainfallIntensityFormulaEMF(ByVal wrkPondData As BO2main.ClassBO2Data.ClsBo2Data.ClsPondOneData, ByVal TypeNo As Integer, ByVal SikiNo As Integer)

        ' Passes this instance together with the pond data and the two selector numbers to
        ' ImageHelper.
        ImageHelper.DrawRainfallIntensityFormula(Me, wrkPondData, TypeNo, SikiNo)

    End Sub

    ''' <summary>
    ''' Changes the image's bitmap in place and assigns the same object back. A non-Bitmap image
    ''' fails the cast, and a missing image fails at MakeTransparent.
    ''' </summary>
    Public Sub SetTransparentRadioButton(ByVal RadioButton As RadioButton)
        Dim bm As Bitmap = CType(RadioButton.Image, Bitmap)
        bm.MakeTransparent(Color.White) '白を透明にする
        RadioButton.Image = bm
    End Sub

    ''' <summary>
    ''' Same white-to-transparent change, applied to a PictureBox image.
    ''' </summary>
    Public Sub SetTransparentPictureBox(ByVal PictureBox As PictureBox)
        Dim bm As Bitmap = CType(PictureBox.Image, Bitmap)
        bm.MakeTransparent(Color.White) '白を透明にする
        PictureBox.Image = bm
    End Sub


End Class
