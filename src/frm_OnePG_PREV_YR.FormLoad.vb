' Sets up the form's logo, data and translated captions, then frees the logo on close. The caller
' must call iniID, and may call set_is_Historic, before the form loads, because Load uses myOutlID
' in the header and in both queries. Load picks a logo by application kind and reads the matching
' OUTL and OUTL_PREV_YR rows into dt/dr and dt2/dr2. It then calls Fill_Form and translates the
' captions of labels, buttons, check boxes and radio buttons in Panel1.
Partial Public Class frm_OnePG_PREV_YR
    Inherits Syncfusion.Windows.Forms.MetroForm

    Public Sub set_is_Historic()
        IS_THIS_A_HISTORIC = True
    End Sub

    ''' <summary>
    ''' Stores the ID that Load uses, so it must be set before the form is shown.
    ''' </summary>
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Utilities._AppID = Utilities.AppID.Planner Then
            'Planner
            PictureBox2.Image = Load_Logo(Logos_Dir & "Planner" & ".jpg")
        Else
            If Utilities._AppID = Utilities.AppID.Analyzer Then
                'Analyzer
                PictureBox2.Image = Load_Logo(Logos_Dir & "Analyzer" & ".jpg")
            Else
                PictureBox2.Image = Load_Logo(Logos_Dir & "DORVANEXLogo" & ".jpg")
            End If
        End If


        Me.Form_Header.Text = Translated_Str("EDS DATA Vs. Previous year") & ": " & myOutlID
        dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        dt2 = BD.queryDataTable("SELECT * from OUTL_PREV_YR Where OUTL_ID= " & myOutlID & "")
        ' Only warns; loading goes on with an empty dt2.
        If dt2.Rows.Count = 0 Then
            MsgBox("Table OUTL_PREV_YR isn't set...")
        End If

        ' dr and dr2 are assigned only when a row exists; otherwise they keep their earlier value.
        If dt.Rows.Count > 0 Then dr = dt.Rows(0)
        If dt2.Rows.Count > 0 Then dr2 = dt2.Rows(0)

        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        ' Runs before the translation pass, so any caption Fill_Form sets on those control types
        ' is also passed through Translated_Str.
        Call Fill_Form()


        Dim ctl As Object
        ' Reaches at most two GroupBox levels; controls in other containers or deeper groups keep
        ' their text.
        For Each ctl In Me.Panel1.Controls
            If TypeName(ctl) = "GroupBox" Then
                For Each Cntr In ctl.Controls
                    If TypeName(Cntr) = "Label" Or TypeName(Cntr) = "Button" Or TypeName(Cntr) = "CheckBox" Or TypeName(Cntr) = "RadioButton" Or TypeName(Cntr) = "RadioButtonDORVANEX" Then
                        ' A failure on one control shows its message and the loop moves on.
                        Try
                            Cntr.Text = Translated_Str(Cntr.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                    If TypeName(Cntr) = "GroupBox" Then
                        For Each GrpCntr In Cntr.Controls

                            If TypeName(GrpCntr) = "Label" Or TypeName(GrpCntr) = "Button" Or TypeName(GrpCntr) = "CheckBox" Or TypeName(GrpCntr) = "RadioButton" Or TypeName(GrpCntr) = "RadioButtonDORVANEX" Then
                                Try
                                    GrpCntr.Text = Translated_Str(GrpCntr.Text)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If

                        Next
                    End If
                Next
            Else
                If TypeName(ctl) = "Label" Or TypeName(ctl) = "Button" Or TypeName(ctl) = "CheckBox" Or TypeName(ctl) = "RadioButton" Or TypeName(ctl) = "RadioButtonDORVANEX" Then
                    Try
                        ctl.Text = Translated_Str(ctl.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        Next ctl

        Me.Text = Translated_Str(Me.Text)

    End Sub

    Private Function Load_Logo(path As String) As Bitmap
        ' Copying into a new Bitmap lets the file image be disposed at End Using, so the file is
        ' not held open.
        Using img As Image = Bitmap.FromFile(path)
            Return New Bitmap(img)
        End Using
    End Function

    Private Sub frm_OnePG_PREV_YR_Logo_Closed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If PictureBox2.Image IsNot Nothing Then PictureBox2.Image.Dispose()
        PictureBox2.Image = Nothing
    End Sub

End Class
