' Applies a fixed Syncfusion MetroForm skin: an olive border, caption text and buttons on a dark
' blue caption bar, with a centred bold caption. A 40 by 30 logo goes into the caption, chosen by
' the shared _AppID. The logo file is loaded from Logos_Dir on every call.
Imports System.Drawing
Imports Syncfusion.Windows.Forms

Module DORVANEX_SKIN

    Public Sub DORVANEX_background(ByVal frm As MetroForm, ByVal frm_Image As String)
        With frm
            Dim logoImg As Bitmap
            .BorderThickness = 4
            .BorderColor = Color.Olive
            .MetroColor = Color.FromArgb(5, 0, 63)
            .CaptionBarColor = System.Drawing.Color.FromArgb(5, 0, 63)
            .CaptionForeColor = System.Drawing.Color.Olive
            .CaptionFont = New System.Drawing.Font("Microsoft Arial", 10.0!, System.Drawing.FontStyle.Bold)
            .CaptionAlign = System.Windows.Forms.HorizontalAlignment.Center
            .CaptionVerticalAlignment = Syncfusion.Windows.Forms.VerticalAlignment.Center
            .CaptionButtonColor = Color.Olive
            Dim captionImage As CaptionImage = New CaptionImage
            captionImage.BackColor = System.Drawing.Color.Transparent
            .CaptionButtonHoverColor = Color.White
            ' Planner and Analyzer get their own logo, and every other AppID gets
            ' DORVANEXLogo.jpg. Logos_Dir is joined without a separator, so it must end with one.
            If _AppID = Utilities.AppID.Planner Then
                ' Bitmap.FromFile throws if the file is missing. TryCast gives Nothing if the
                ' loaded image is not a Bitmap.
                logoImg = TryCast(Bitmap.FromFile(Logos_Dir & "Planner.jpg"), Bitmap)
            ElseIf _AppID = Utilities.AppID.Analyzer Then
                logoImg = TryCast(Bitmap.FromFile(Logos_Dir & "Analyzer.jpg"), Bitmap)
            Else
                logoImg = TryCast(Bitmap.FromFile(Logos_Dir & "DORVANEXLogo.jpg"), Bitmap)
            End If

            captionImage.Image = logoImg
            captionImage.Location = New System.Drawing.Point(0, 0)
            captionImage.Name = "CaptionImage1"
            captionImage.Size = New System.Drawing.Size(40, 30)
            ' Each call adds another caption image, so skinning the same form twice shows two
            ' logos.
            .CaptionImages.Add(captionImage)


        End With


    End Sub

End Module
