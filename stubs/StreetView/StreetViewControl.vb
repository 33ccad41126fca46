' Stand-in for StreetView (Google Street View control, not served here): a plain panel that shows
' the requested coordinate; no imagery is fetched.
Imports System.Globalization
Imports System.Windows.Forms

Namespace StreetView

    Public Class StreetViewControl
        Inherits UserControl

        Private ReadOnly info As New Label With {.Dock = DockStyle.Fill, .TextAlign = Drawing.ContentAlignment.MiddleCenter}
        Private coord As String = ""

        Public Sub New()
            Controls.Add(info)
            info.Text = "Street View imagery is not available in this build."
        End Sub

        Public Property Zoom As Integer = 1

        ''' <summary>"lat,lng" of the view.</summary>
        Public Property LntLng As String
            Get
                Return coord
            End Get
            Set(value As String)
                coord = value
                info.Text = "Street View imagery is not available in this build." & Environment.NewLine & value
            End Set
        End Property

        ''' <summary>True when the text is a valid "lat,lng" pair.</summary>
        Public Function IsPossible(latLng As String) As Boolean
            Dim parts = If(latLng, "").Split(","c)
            Dim lat, lng As Double
            Return parts.Length = 2 AndAlso
                Double.TryParse(parts(0).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, lat) AndAlso
                Double.TryParse(parts(1).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, lng) AndAlso
                Math.Abs(lat) <= 90 AndAlso Math.Abs(lng) <= 180
        End Function
    End Class

End Namespace
