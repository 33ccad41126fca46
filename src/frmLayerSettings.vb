' Edits map layer display options kept in My.Settings and draws KML polygons on a map passed in by
' the caller. INI must supply the GMap control before any KML is drawn, because displayKML adds
' its overlay to that field. On load, the form fills its controls from My.Settings and translates
' their captions. The demographic check boxes and the first radio button of each pair write to
' My.Settings as soon as they change. The traffic options and the text-display flag are copied
' only when Save is clicked, which then persists everything.
Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Xml
Imports GMap.NET
Public Class frmLayerSettings

    ''' <summary>
    ''' Map that receives the KML overlays; it stays Nothing until INI is called.
    ''' </summary>
    Dim myBCGmap As GMap.NET.WindowsForms.GMapControl


    Sub INI(mymap As GMap.NET.WindowsForms.GMapControl)
        myBCGmap = mymap
    End Sub

    ' Called from Button4_Click: draws each KML <coordinates> list ("lng,lat[,alt] ...") as a polygon on the map.
    Private Sub displayKML(doc As XmlDocument)
        Dim ov As New GMap.NET.WindowsForms.GMapOverlay("KML")
        ' Each coordinates element becomes one polygon, and all of them share the overlay created
        ' above, so every call adds a further overlay rather than replacing an earlier one.
        For Each c As XmlNode In doc.GetElementsByTagName("coordinates")
            Dim pts As New List(Of PointLatLng)
            ' Splits on any whitespace and drops empty entries, so tuples may be separated by
            ' spaces or line breaks in any mix.
            For Each t In c.InnerText.Split({" "c, ControlChars.Lf, ControlChars.Cr, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Dim v = t.Split(","c)
                ' KML lists longitude first, so index 1 is latitude: the tuple -3.7,40.4,0 gives
                ' PointLatLng(40.4, -3.7). Val yields 0 for non-numeric text, and a tuple without
                ' a comma raises an index error that reaches the caller's Catch.
                pts.Add(New PointLatLng(Val(v(1)), Val(v(0))))
            Next
            ov.Polygons.Add(New GMap.NET.WindowsForms.GMapPolygon(pts, "KML"))
        Next
        myBCGmap.Overlays.Add(ov)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btn_Reset.Click
        ' Reset restores the default values, then load_ pushes them into the controls; those
        ' assignments also fire the CheckedChanged handlers below.
        My.Settings.Reset()
        load_()
    End Sub


    Sub load_()
        CheckBox12.Checked = CBool(My.Settings.DemogOnMseOver) ' On Mouse Over
        CheckBox1.Checked = CBool(My.Settings.Demog_1) ' HH 
        CheckBox2.Checked = CBool(My.Settings.Demog_2) ' AUTOS 
        CheckBox3.Checked = CBool(My.Settings.Demog_3) ' INCOME 
        CheckBox4.Checked = CBool(My.Settings.Demog_4) ' POP

        CheckBox5.Checked = My.Settings.DisplayTxtDemog
        ' Mirrors the flag into DisplayDemogText so it takes effect before the settings are saved.
        DisplayDemogText = CheckBox5.Checked

        If My.Settings.DemogStacked = 1 Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If

        If My.Settings.TrafficStacked = 1 Then
            RadioButton3.Checked = True
        Else
            RadioButton4.Checked = True
        End If

        chbGas.Checked = My.Settings.SettingTrafficGasolina
        chbDSL.Checked = My.Settings.SettingTrafficDSL
        chbGnv.Checked = My.Settings.SettingTrafficGNV
        chbPrevious.Checked = My.Settings.SettingTrafficPrevious


        ' The previous-traffic option stays visible only for one specific value of
        ' ApplicationEmpresaUser.
        If ApplicationEmpresaUser = "DORVANEX" Then

        Else
            chbPrevious.Visible = False
        End If


    End Sub


    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        My.Settings.SettingTrafficGasolina = chbGas.Checked
        My.Settings.SettingTrafficDSL = chbDSL.Checked
        My.Settings.SettingTrafficGNV = chbGnv.Checked
        My.Settings.SettingTrafficPrevious = chbPrevious.Checked
        My.Settings.TrafficStacked = RadioButton4.Checked
        My.Settings.DisplayTxtDemog = CheckBox5.Checked

        ' Persists both the values copied above and those already written by the CheckedChanged
        ' handlers.
        My.Settings.Save()

        Me.Close()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Btn_Exit.Click
        ' Closes without calling Save, so changes written by the CheckedChanged handlers are not
        ' persisted by this form.
        Me.Close()
    End Sub

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_background(Me, "")

        load_()

        ' Translated String
        For Each Ctrl In Me.Controls
            ' Only top-level controls and the direct children of group boxes are translated, so
            ' controls nested deeper keep their original text.
            If TypeName(Ctrl) = "GroupBox" Then
                For Each Child In Ctrl.Controls
                    If TypeName(Child) = "Label" Or TypeName(Child) = "Button" Or TypeName(Child) = "CheckBox" Then
                        ' If one caption fails to translate, a message is shown and the loop
                        ' continues with the next control.
                        Try
                            Child.Text = Translated_Str(Child.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            Else
                If TypeName(Ctrl) = "Label" Or TypeName(Ctrl) = "Button" Or TypeName(Ctrl) = "CheckBox" Then
                    Try
                        Ctrl.Text = Translated_Str(Ctrl.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        Next
        Me.Text = Translated_Str(Me.Text)


    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs)
        Try
            Dim openfiledialog1 As OpenFileDialog = New OpenFileDialog With {
                .Title = "Open File Dialog",
                .InitialDirectory = "C:\",
                .Filter = "kml files (*.kml)|*.kml",
                .FilterIndex = 2,
                .RestoreDirectory = True
            }


            ' A failure to load or parse the file is reported by the inner Catch, and the map is
            ' refreshed only after the overlay has been added.
            If openfiledialog1.ShowDialog() = DialogResult.OK Then
                Dim doc As XmlDocument = New XmlDocument()
                Dim Archivo_Aux As String

                Try
                    Archivo_Aux = openfiledialog1.FileName

                    If Archivo_Aux Is Nothing Then
                    Else
                        doc.Load(Archivo_Aux)

                        displayKML(doc)
                        myBCGmap.Refresh()
                    End If
                Catch Ex As Exception
                    MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
                Finally

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub CheckBox12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox12.CheckedChanged
        ' Demographic toggles update My.Settings immediately rather than waiting for Save.
        My.Settings.DemogOnMseOver = CheckBox12.Checked
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        My.Settings.Demog_1 = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        My.Settings.Demog_2 = CheckBox2.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        My.Settings.Demog_3 = CheckBox3.Checked
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        My.Settings.Demog_4 = CheckBox4.Checked
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Runs on both checking and unchecking, so this single handler keeps DemogStacked at 1 or
        ' 0 for the pair.
        If RadioButton1.Checked = True Then
            My.Settings.DemogStacked = 1
        Else
            My.Settings.DemogStacked = 0
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        ' Like the demographic pair, this writes on both transitions, so TrafficStacked follows
        ' every change of RadioButton3.
        If RadioButton3.Checked = True Then
            My.Settings.TrafficStacked = 0
        Else
            My.Settings.TrafficStacked = 1
        End If
    End Sub
End Class
