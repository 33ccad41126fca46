Imports System.Collections.Generic
Imports GMap.NET
Imports GMap.NET.WindowsForms

''' <summary>
''' Andrew's monotone chain convex hull over PointLatLng, treating Lng as x and Lat as y.
''' </summary>
Public Class ConvexHullDORVANEX

	'/*
	'* Calculation of three points positioning given their coordiantes in space and
	'* giving the result whether the third point (p2) stays to the left, to the
	'* right or on the imaginary line tha passes through the first and second points.
	'*
	'* @param[in] p0
	'*        First point.
	'* @param[in] p1
	'*        Second point.
	'* @param[in] p2
	'*        Third point - Check if this point is to left, to the right or on
	'*        the imaginary line through the first 2 given points.
	'* @return
	'*        A value less than zero means P2 to the right of line passing
	'*        through Points P0 and P1; A value more than zero means P2 to
	'*        the left of line passing through P0 and P1; A value equal to
	'*        zero means that P2 is on the imaginary line or the segment
	'*
	'* Based on :
	'* http://www.softsurfer.com/Archive/algorithm_0101/algorithm_0101.htm#chain_hull_2D()
	'*/
	Private Function isLeft(ByVal p0 As GMap.NET.PointLatLng, ByVal p1 As GMap.NET.PointLatLng, ByVal p2 As GMap.NET.PointLatLng) As Double
		' Cross product. Example with (Lng,Lat): p0=(0,0), p1=(1,0), p2=(0,1) gives 1*1 - 0*0 = 1,
		' so p2 is left.
		Return (p1.Lng - p0.Lng) * (p2.Lat - p0.Lat) - (p2.Lng - p0.Lng) * (p1.Lat - p0.Lat)
	End Function
	' /*
	'* chainHull_2D(): Andrew's monotone chain 2D convex hull algorithm
	'*     Input:  p[] = an array of 2D points, sorted here by increasing x- and y-coordinates
	'*             n = the number of points in P[]
	'*     Output:  H[] = an array of the convex hull vertices (max is n)
	'*     Return: the number of points in H[]
	'* ( http://www.softsurfer.com/Archive/algorithm_0101/algorithm_0101.htm#chain_hull_2D() )
	'*/
	Public Overridable Function chainHull_2D(ByVal p As List(Of GMap.NET.PointLatLng), ByVal n As Integer, ByVal h As List(Of GMap.NET.PointLatLng)) As Integer
		'/*
		'* Initialization
		'*/
		If p.Count = 0 Then
			MsgBox("List is empty")
			Return 0
		End If
		' Both chains rely on this order: Lng ascending, then Lat.
		p.Sort(New PositionComparator)
		Dim bot As Integer = 0 ' bottom point
		Dim top As Integer = (-1) ' items in output list
		Dim i As Integer
		Dim minmin As Integer = 0
		Dim maxmax As Integer
		' Indexes minmin..maxmax span the points sharing the smallest Lng.
		Dim xmin As Double = p(0).Lng
		For i = 1 To n - 1
			If p(i).Lng <> xmin Then
				Exit For
			End If
		Next
		maxmax = i - 1
		' All points share one Lng, so output that segment closed. A single point yields it twice
		' and returns 2.
		If maxmax = n - 1 Then
			' /*
			' Out case 1:
			'  Point set consists only of one vertical segment with highest point (minmin)
			'  and lowest point (maxmax)
			'*/
			top += 1
			h.Insert(top, p(minmin))
			If p(maxmax).Lat <> p(minmin).Lat Then
				top += 1
				h.Insert(top, p(maxmax))
			End If
			top += 1
			h.Insert(top, p(minmin))
			Return top + 1
		End If
		' /*
		'* Initialize the output list
		'*/
		Dim minmax As Integer = 0
		Dim maxmin As Integer = n - 1
		Dim xmax As Double = p(n - 1).Lng
		' Indexes minmax..maxmin span the points sharing the largest Lng.
		For i = n - 2 To 0 Step -1
			If p(i).Lng <> xmax Then
				Exit For
			End If
		Next
		minmax = i + 1

		' /*
		'* Get the lower hull
		'*/
		top += 1
		h.Insert(top, p(minmin))
		i = maxmax
		i += 1
		Do While i <= minmax
			'/*
			'* NOTE: ">= 0" instead of "> 0" in the replacement left -->
			'* as soon as P(i) falls on the line between the flags,
			'* it'll get higher value for sine --> it'll get into the hull
			'*/
			If isLeft(p(minmin), p(minmax), p(i)) >= 0 _
			  AndAlso i < minmax Then
				i += 1 ' ignore P(I) if collinear
			Else

				'/*
				'* Proceed at the slope point P(minMin)->P(minMax)
				'*/
				While top > 0
					' /*
					'* Point is left of the slope stored in the output list; top
					'* Output stack needs to be reduced
					'*/
					If isLeft(h(top - 1), h(top), p(i)) > 0 Then
						Exit While
					Else
						top -= 1 ' pop top point off stack
					End If
				End While

				top += 1
				h.Insert(top, p(i))
				'#/*
				' * Check P(I) if it is a vertex
				' */
				i += 1
			End If
		Loop

		' /*
		'* Next, get the upper hull
		'*/
		If maxmin <> minmax Then
			' /*
			' * if distinct, output curr to stack, ensure it is maxMin
			' */
			top += 1
			h.Insert(top, p(maxmin))
		End If

		' bot marks where the lower hull ends, so popping in the upper chain never removes
		' lower-hull points.
		bot = top
		i = minmax
		i -= 1
		Do While i >= maxmax

			'/*
			'* NOTE: ">= 0" instead of "> 0" in the replacement left -->
			'*            as soon as P(i) falls on the line between the flags,
			'*            it'll get higher value for sine --> it'll get into the hull
			'*/
			If (isLeft(p(maxmin), p(maxmax), p(i)) >= 0 _
			  AndAlso i > maxmax) Then
				i -= 1
			Else
				'/*
				'* Proceed at the slope point P(maxMin)->P(maxMax)
				'*/
				While top > bot
					'/*
					'* point is left of the slope stored in the output list;
					'* top Output stack needs to be reduced
					'*/
					If isLeft(h(top - 1), h(top), p(i)) > 0 Then
						Exit While
					Else
						top -= 1 ' pop top point off stack
					End If
				End While

				top += 1
				h.Insert(top, p(i))
				i -= 1 ' proceed to the next vertex
			End If
		Loop

		If maxmax <> minmin Then
			' /*
			' Check if minMin is a vertex
			' */
			top += 1
			h.Insert(top, p(minmin))
		End If

		' Insert shifts entries instead of overwriting them, so popped points remain after index
		' top. This loop removes that many entries.
		Dim size As Integer = h.Count
		For i = top + 1 To size - 1
			h.RemoveAt(top + 1)
		Next
		Return top + 1
	End Function
	'/*
	'* All points sorting in ascending order based on their X and, after this
	'* Y coordinate -- for the chain hull function.
	'*/
	Public Class PositionComparator
		Implements IComparer(Of GMap.NET.PointLatLng)
		''' <summary>
		''' Orders by Lng, then Lat; 0 only for equal points. If a coordinate is NaN, no branch
		''' matches and -2 is returned.
		''' </summary>
		Public Function Compare(ByVal p1 As GMap.NET.PointLatLng, ByVal p2 As GMap.NET.PointLatLng) As Integer _
	   Implements IComparer(Of GMap.NET.PointLatLng).Compare
			Dim Value As Integer = -2
			If p1.Lng > p2.Lng Then
				Value = 1
			End If
			If p1.Lng < p2.Lng Then
				Value = -1
			End If
			If p1.Lng = p2.Lng Then
				If p1.Lat > p2.Lat Then
					Value = 1
				End If
				If p1.Lat < p2.Lat Then
					Value = -1
				End If
				If p1.Lat = p2.Lat Then
					Value = 0
				End If
			End If
			Return Value
		End Function
	End Class

End Class

''' <summary>
''' Marker that draws an image at its local position, sized to the image; it ignores mouse hits.
''' </summary>
Public Class GMapImage1
	Inherits GMapMarker
	Private m_image As Image
	Public Property Image() As Image
		Get
			Return m_image
		End Get
		Set(ByVal value As Image)
			m_image = value
			If m_image IsNot Nothing Then
				Size = New Size(m_image.Width, m_image.Height)
			End If
		End Set
	End Property
	Public Sub New(ByVal p As PointLatLng)
		MyBase.New(p)
		DisableRegionCheck = True
		IsHitTestVisible = False
	End Sub
	Public Overrides Sub OnRender(ByVal g As Graphics)
		' Nothing is drawn until Image is set.
		If m_image Is Nothing Then
			Exit Sub
		End If
		g.DrawImage(m_image, LocalPosition.X, LocalPosition.Y, Size.Width, Size.Height)
	End Sub
End Class
