Imports System.Drawing
Imports GMap.NET.WindowsForms

Namespace MYBCG.NET

    Class GMapMarkerImage
        Inherits GMapMarker

        Private m_image As Image

        ''' <summary>
        ''' Setting an image also resizes the marker to it. Setting Nothing keeps the previous size,
        ''' and OnRender then draws nothing.
        ''' </summary>
        Public Property Image As Image
            Set(value As Image)
                m_image = value
                If m_image IsNot Nothing Then
                    Size = New Size(m_image.Width, m_image.Height)
                End If
            End Set
            Get
                Return m_image
            End Get
        End Property

        Private m_Pen As Pen

        Public Property Pen As Pen
            Set(value As Pen)
                m_Pen = value
            End Set

            Get
                Return m_Pen
            End Get
        End Property

        Private m_OutPen As Pen

        Public Property OutPen As Pen
            Set(value As Pen)
                m_OutPen = value
            End Set
            Get
                Return m_OutPen
            End Get
        End Property

        Private myfont As Font

        ''' <summary>
        ''' image must not be Nothing. With Adj_offset the image is centred on the point using
        ''' integer halves, so 32x20 gives Offset (-16, -10); otherwise its top-left corner sits on
        ''' the point.
        ''' </summary>
        Public Sub New(p As GMap.NET.PointLatLng, image As Image, Optional Adj_offset As Boolean = False)
            MyBase.New(p)
            Size = New Size(image.Width, image.Height)
            If Adj_offset Then
                Offset = New Point(-Size.Width \ 2, -Size.Height \ 2)
            Else
                Offset = New Point(0, 0)
            End If
            Me.m_image = image
            Me.Pen = Nothing
            Me.OutPen = Nothing
        End Sub

        Public Overrides Sub OnRender(g As Graphics)
            If m_image Is Nothing Then
                Return
            End If

            ' Drawing errors are discarded, leaving whatever was drawn before the error.
            Try
                Dim rect As New Rectangle(Me.LocalPosition.X, Me.LocalPosition.Y, Me.Size.Width, Me.Size.Height)
                g.DrawImage(m_image, rect)
                ' Pen outlines the image rectangle and OutPen draws the ellipse inscribed in the
                ' same rectangle; either one is skipped while it is Nothing.
                If Pen IsNot Nothing Then
                    g.DrawRectangle(Pen, rect)
                End If

                If OutPen IsNot Nothing Then
                    g.DrawEllipse(OutPen, rect)
                End If
            Catch ex As Exception
            End Try
        End Sub

    End Class
End Namespace
