''' <summary>
''' Windows form that creates price areas from two thresholds read from the first row of
''' PRICE_ZONES_SETTINGS on load. It offers a run over all outlets and a run for a single outlet ID.
''' Both runs pass NumericUpDown1, TextBox2 and the overlap checkbox to clsPriceAreas and report the
''' Boolean result in the status label.
''' </summary>
Public Class FRM_RUN_PZ
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Exit_.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Run.Click
        StatusStripProgressBar1.Visible = True
        ' Sets a 0 to 100 scale on the bar that is handed to Run_PriceAreas below.
        StatusStripProgressBar1.Maximum() = 100

        ToolStripStatusLabel1.Visible = True
        ToolStripStatusLabel1.Text() = ""

        Dim response As Boolean
        Dim PriceZones As New clsPriceAreas

        ' TextBox2 must hold a number, or the run stops here with a message before the model
        ' runs.
        If Not IsNumeric(Me.TextBox2.Text) Then
            MsgBox("Input Must be numeric")
            Exit Sub
        End If
        ' CInt rounds decimal text to the nearest even integer, so "2.5" becomes 2 and "3.5"
        ' becomes 4.
        response = PriceZones.Run_PriceAreas(CInt(Me.NumericUpDown1.Value), CInt(Me.TextBox2.Text), Me.StatusStripProgressBar1, Me.CkBx_Consider_Overlaps.Checked)

        If response = True Then
            ToolStripStatusLabel1.Text() = "Finished creating the Price Areas"
            MsgBox("Finished creating the Price Areas")
        Else
            ' A failure only updates the label and shows no message box.
            ToolStripStatusLabel1.Text() = "Process failed."
        End If
    End Sub

    Private Sub FRM_RUN_PZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_SKIN.DORVANEX_background(Me, "")

        ' Both stay hidden until a run shows them.
        Me.StatusStripProgressBar1.Visible = False
        Me.ToolStripStatusLabel1.Visible = False

        ' Only row 0 is read, so the settings table needs at least one row for the form to load.
        Me.NumericUpDown1.Value = CDec(BD.QueryView("Select * From PRICE_ZONES_SETTINGS;").Rows(0)("MIN_NUM_KC"))

        Me.TextBox2.Text = BD.QueryView("Select * From PRICE_ZONES_SETTINGS;").Rows(0)("MIN_VOL_CNG")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim siteID As String
        siteID = DORVANEXInputBox.DORVANEXCollectDataInput1("Please input the DORVANEX ID of the outlet you want tocreate the model for:", "")

        If Not IsNumeric(siteID) OrElse Not IsNumeric(Me.TextBox2.Text) Then
            MsgBox("Input Must be numeric")
        Else
            Dim response As Boolean
            Dim PriceZones As New clsPriceAreas

            ' The progress bar stays hidden because this run is not given it.
            ToolStripStatusLabel1.Visible = True

            response = PriceZones.Create_One_Site_Price_Model(CInt(Me.NumericUpDown1.Value), CInt(Me.TextBox2.Text), CInt(siteID.ToString()), Me.CkBx_Consider_Overlaps.Checked)

            If response = True Then
                ToolStripStatusLabel1.Text() = "Finished creating the Price model for outlet: " + siteID.ToString()
                MsgBox("Finished creating the Price model for outlet: " + siteID.ToString())
            Else
                ToolStripStatusLabel1.Text() = "Process failed. Model was not created..."
            End If
        End If
    End Sub
End Class
