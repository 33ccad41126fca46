Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports Syncfusion.Windows.Forms
Imports System.Data.OleDb

Public Class frm_OUTL_THEME
    ''' <summary>
    ''' Caption text for the form; ini_ sets it and the Load handler shows it in the title bar.
    ''' </summary>
    Dim name1 As String = ""
    ''' <summary>
    ''' Latitudes, Longitudes, Label, Label2, HTML_LABEL, Brand, OUTL_ID and TYPE_OF_BUSINESS are
    ''' parallel arrays, so index c refers to the same outlet in each; Label2 holds that outlet's
    ''' thematic value as text.
    ''' </summary>
    Public Latitudes() As Double
    Public Longitudes() As Double
    Public Label() As String
    Public Label2() As String
    Public HTML_LABEL() As String
    Public Brand() As String
    Public OUTL_ID() As String
    Public TYPE_OF_BUSINESS() As String
    ''' <summary>
    ''' Row count from the outlet query, and the loop bound for every pass over the parallel arrays;
    ''' when it is 0 the arrays are never allocated, and each loop runs zero times.
    ''' </summary>
    Private Num_Outl As Integer
    ''' <summary>
    ''' Column expression picked by the user, possibly with a trailing " as alias"; set by ini_ and
    ''' re-parsed by run_default and Button1_Click.
    ''' </summary>
    Dim VariableSelected As String
    ''' <summary>
    ''' Tail of a query starting at its FROM clause, possibly with WHERE and ORDER BY; it is
    ''' appended straight after the SELECT list, so it must begin with a space and FROM.
    ''' </summary>
    Dim fromWhere As String
    ''' <summary>
    ''' Loads every outlet for the active tactic and product into the parallel arrays, then computes
    ''' the default ranges through run_default; ini_ must run before the form is shown, because this
    ''' handler dereferences VariableSelected.
    ''' </summary>
    Private Sub frmThematic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
   
        Dim strFind As String = VariableSelected.ToString.ToLower()
        Dim lastIndex As Integer = strFind.LastIndexOf(" as ")
        Dim my_var As String
        If lastIndex <> -1 Then
            my_var = VariableSelected.ToString.Substring(0, lastIndex)
        Else
            my_var = VariableSelected.ToString
        End If
        Me.Text = "Thematic Variable: " & name1

        Dim stg As String
        ' Batch that sets @TACID and @ProdID, takes OUTL rows not overridden for the tactic,
        ' unions them with the tactic's OUTL_TAC rows, then left-joins VVSR_TAC on tactic and
        ' product so that each outlet appears even without a Calc_VOL value.
        stg = "Set @TACID" & "=" & New_Tactic_id & ";  Set @ProdID" & "=" & Active_Product & ";  Select TBL.OUTL_ID, " & _
            " TBL.OUTL_NAME, " & _
            " TBL.LATY_NUM, " & _
            " TBL.LONX_NUM, " & _
            " TBL.P1_BR_NAME, " & _
            " TBL.TYPE_OF_OPERATION, " & _
            " Calc_VOL as Var " & _
            " From (Select OUTL_ID, " & _
            " OUTL_NAME, " & _
            " LATY_NUM, " & _
            " LONX_NUM, " & _
            " P1_BR_NAME, " & _
            " TYPE_OF_OPERATION    " & _
            " From OUTL  " & _
            " Where OUTL_ID Not In (Select OUTL_ID from OUTL_TAC Where Tactic_ID=@TACID )  " & _
            " Union " & _
            " Select OUTL_ID, " & _
            " OUTL_NAME, " & _
            " LATY_NUM, " & _
            " LONX_NUM, " & _
            " P1_BR_NAME, " & _
            " TYPE_OF_OPERATION  " & _
            " From OUTL_TAC  " & _
            " Where OUTL_TAC.TACTIC_ID= @TACID) " & _
            " AS TBL " & _
            " Left Join VVSR_TAC on TBL.OUTL_ID=VVSR_TAC.OUTL_ID " & _
            " And VVSR_TAC.TACTIC_ID=@TACID and VVSR_TAC.Ref_Prod= @ProdID; "

        Dim MyDs_ As DataSet = BD.QueryViewDataSet(stg)
        Num_Outl = MyDs_.Tables(0).Rows.Count

        If Num_Outl > 0 Then
            ' ReDim takes an upper bound, so each array gets Num_Outl + 1 slots; the loop below
            ' fills indexes 0 to Num_Outl - 1.
            ReDim Latitudes(Num_Outl)
            ReDim Longitudes(Num_Outl)
            ReDim Label(Num_Outl)
            ReDim Label2(Num_Outl)
            ReDim HTML_LABEL(Num_Outl)
            ReDim Brand(Num_Outl)
            ReDim OUTL_ID(Num_Outl)
            ReDim TYPE_OF_BUSINESS(MyDs_.Tables(0).Rows.Count)

            Dim dr As DataRow
            Dim c As Integer
            For c = 0 To Num_Outl - 1
                dr = MyDs_.Tables(0).Rows(c)
                ' Coordinates read as 0 when missing; later, a zero latitude or longitude leaves
                ' the outlet out of every range count.
                Latitudes(c) = NZ(dr("LATY_NUM"), 0)
                Longitudes(c) = NZ(dr("LONX_NUM"), 0)
                Label(c) = NZ(dr("OUTL_NAME"), "")
                HTML_LABEL(c) = NZ(dr("OUTL_NAME"), "")
                Brand(c) = NZ(dr("P1_BR_Name"), "CVS").ToString.ToUpper
                OUTL_ID(c) = dr("OUTL_ID")
                TYPE_OF_BUSINESS(c) = NZ(dr("TYPE_OF_OPERATION"), 0)
                ' Operation type 7 overrides whatever brand was read, so these outlets are always
                ' branded "PROYECTO".
                If NZ(dr("TYPE_OF_OPERATION"), 0) = 7 Then
                    Brand(c) = "PROYECTO"
                End If
                ' The variable is kept as text here; run_default and Button1_Click convert it back
                ' to a number when they classify it.
                Label2(c) = NZ(dr("var"), 0)
            Next c
        End If
        ' Runs only after the arrays are filled, because the range counts read them.
        run_default()
    End Sub

    ''' <summary>
    ''' Stores the title, the column expression and the FROM/WHERE tail; it must be called before
    ''' the form loads.
    ''' </summary>
    Public Sub ini_(ByVal cboLabel As String, ByVal fromWhereLabel As String, ByVal name_1 As String)
        name1 = name_1
        VariableSelected = cboLabel
        fromWhere = fromWhereLabel
    End Sub

    ''' <summary>
    ''' Splits the positive values of the chosen column into five ranges of roughly equal count,
    ''' writes the bounds into the range text boxes, then counts how many located outlets fall in
    ''' each. Any exception is shown in a message box and ends the run.
    ''' </summary>
    Public Sub run_default()
        Try
    
            Dim param(24) As Object
            Dim maximo As Single
            Dim minimo As Single
            Dim sqlstr As String

            ' Drops any " as alias", so "SUM(x) as Total" yields "SUM(x)"; the search runs on a
            ' lowered copy, which keeps the same length, so the index also fits the original
            ' string.
            Dim strFind As String = VariableSelected.ToString.ToLower()
            Dim lastIndex As Integer = strFind.LastIndexOf(" as ")
            Dim my_var As String

            If lastIndex <> -1 Then
                my_var = VariableSelected.ToString.Substring(0, lastIndex)
            Else
                my_var = VariableSelected.ToString
            End If

            ' Cuts off any ORDER BY, because MAX/MIN and the extra conditions are appended after
            ' the tail; strFind still holds the full lowered tail for the WHERE search below.
            strFind = fromWhere.ToLower
            Dim lastIndexInner As Integer = strFind.ToString.LastIndexOf("order by")
            Dim fromWhereLocal As String
            If lastIndexInner <> -1 Then
                fromWhereLocal = fromWhere.Substring(0, lastIndexInner)
            Else
                fromWhereLocal = fromWhere
            End If

            ' Chooses whether the positive-value filter is joined with " and " onto an existing
            ' WHERE or starts a new " where ".
            lastIndexInner = strFind.ToString.LastIndexOf(" where ")

            Dim dt As DataTable
            If lastIndexInner <> -1 Then
                dt = BD.QueryView("Select MAX(" & my_var & "), MIN(" & my_var & ")" & fromWhereLocal & " and " & my_var & " is not null and  " & my_var & ">0")
            Else
                dt = BD.QueryView("Select MAX(" & my_var & "), MIN(" & my_var & ")" & fromWhereLocal & " where " & my_var & " is not null and  " & my_var & ">0")
            End If

            ' Top and bottom of the positive values; they become the outer limits of range 1 and
            ' range 5.
            maximo = NZ(dt.Rows(0)(0), 0)
            minimo = NZ(dt.Rows(0)(1), 0)

            ' For this market the values come from the BOLICHES table without DISTINCT, so
            ' repeated values count separately in the split.
            If Market_Name = "CHILE BOLICHES" Then
                sqlstr = "Select " & my_var & " FROM BOLICHES where " & my_var & " is not null and  " & my_var & ">0 order by  " & my_var & " desc;"
            Else
                If lastIndexInner <> -1 Then
                    sqlstr = "Select distinct " & my_var & fromWhereLocal & " and " & my_var & " is not null  and  " & my_var & ">0 order by  " & my_var & " desc;"
                Else
                    sqlstr = "Select distinct " & my_var & fromWhereLocal & " where " & my_var & " is not null and  " & my_var & ">0 order by  " & my_var & " desc;"
                End If
            End If

            Dim intervalo As Single
            Dim dtValores As DataTable = BD.QueryView(sqlstr)
            ' With no positive values, the bounds and labels keep their previous contents.
            If dtValores.Rows.Count = 0 Then Exit Sub
            ' The values are sorted descending, so each limit is the value about one fifth further
            ' down the list; with 23 values the step is 4.6, and CInt picks rows 4, 8, 13 and 17.
            intervalo = dtValores.Rows.Count / 5

            Dim limite1, limite2, limite3, limite4 As Double
            Dim mystring As String = intervalo
            ' With fewer than five values, all four limits take the top value; ranges 1 to 4 are
            ' then empty and range 5, from min to top, takes everything.
            If intervalo < 1 Then
                intervalo = 1
                limite1 = CDbl(dtValores.Rows(CInt(intervalo - 1))(0))
                limite2 = CDbl(dtValores.Rows(CInt(intervalo - 1))(0))
                limite3 = CDbl(dtValores.Rows(CInt(intervalo - 1))(0))
                limite4 = CDbl(dtValores.Rows(CInt(intervalo - 1))(0))
            Else
                limite1 = CDbl(dtValores.Rows(CInt(intervalo - 1))(0))
                limite2 = CDbl(dtValores.Rows(CInt(intervalo * 2 - 1))(0))
                limite3 = CDbl(dtValores.Rows(CInt(intervalo * 3 - 1))(0))
                limite4 = CDbl(dtValores.Rows(CInt(intervalo * 4 - 1))(0))
            End If
            ' Range 1 is the highest, from limite1 (exclusive) to the max; each lower range ends
            ' where the one above starts, and range 5 runs from the min to limite4.
            txtMinRango1.Text = limite1
            txtMinRango2.Text = limite2
            txtMinRango3.Text = limite3
            txtMinRango4.Text = limite4
            txtMinRango5.Text = minimo
            txtMaxRango1.Text = maximo
            txtMaxRango2.Text = limite1
            txtMaxRango3.Text = limite2
            txtMaxRango4.Text = limite3
            txtMaxRango5.Text = limite4
            Dim j0 As Integer = 0
            Dim j1 As Integer = 0
            Dim j2 As Integer = 0
            Dim j3 As Integer = 0
            Dim j4 As Integer = 0
            Dim j5 As Integer = 0
            Dim VarNum As Single

            ' Each pass refills param with one outlet's fields, overwriting the previous outlet's
            ' values.
            For i8 As Integer = 0 To Num_Outl - 1

                ' Outlets with no coordinates are skipped entirely, yet percentages still divide
                ' by Num_Outl, so the six labels can add up to less than 100%.
                If Latitudes(i8) <> 0 And Longitudes(i8) <> 0 Then
                    param(0) = Latitudes(i8)
                    param(1) = Longitudes(i8)
                    param(2) = Label(i8)
                    param(3) = HTML_LABEL(i8)

                    ' An outlet with no value is placed at the minimum, which puts it in range 5.
                    If Label2(i8) = "" Then
                        VarNum = minimo
                    Else
                        VarNum = Label2(i8)
                    End If

                    param(4) = 0

                    ' The text box contents are converted to numbers for each comparison; lower
                    ' bounds are exclusive, so a value equal to limite1 lands in range 2, not
                    ' range 1.
                    If VarNum > txtMinRango1.Text And VarNum <= txtMaxRango1.Text Then
                        param(4) = 1
                        j1 = j1 + 1
                    Else
                        If VarNum > txtMinRango2.Text And VarNum <= txtMaxRango2.Text Then
                            param(4) = 2
                            j2 = j2 + 1
                        Else
                            If VarNum > txtMinRango3.Text And VarNum <= txtMaxRango3.Text Then
                                param(4) = 3
                                j3 = j3 + 1
                            Else
                                If VarNum > txtMinRango4.Text And VarNum <= txtMaxRango4.Text Then
                                    param(4) = 4
                                    j4 = j4 + 1
                                Else
                                    ' Only range 5 includes its lower bound, so the minimum value
                                    ' itself is counted.
                                    If VarNum >= txtMinRango5.Text And VarNum <= txtMaxRango5.Text Then
                                        param(4) = 5
                                        j5 = j5 + 1
                                    Else
                                        ' Zero, negative or out-of-range values, including any
                                        ' below edited bounds, are counted as outside every range.
                                        j0 = j0 + 1
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' Slot 4 holds the range number (0 for none), slot 6 the array index and slot
                    ' 9 the raw value text.
                    param(5) = "C:\\test\\101A.jpg"
                    param(6) = i8
                    param(7) = OUTL_ID(i8)
                    param(8) = TYPE_OF_BUSINESS(i8)
                    param(9) = Label2(i8)
                    param(10) = 2
                 
                End If

            Next

            ' Math.Max keeps the divisor at least 1; for example, 3 of 40 outlets shows "3 (8%)".
            lblRange0.Text = j0.ToString & " (" & Math.Round(((j0 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange1.Text = j1.ToString & " (" & Math.Round(((j1 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange2.Text = j2.ToString & " (" & Math.Round(((j2 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange3.Text = j3.ToString & " (" & Math.Round(((j3 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange4.Text = j4.ToString & " (" & Math.Round(((j4 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange5.Text = j5.ToString & " (" & Math.Round(((j5 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            Dim Paramsend(0) As Object
            ' Reads the cluster zoom setting as an integer.
            Paramsend(0) = Convert.ToInt32(My.Settings.Setting_cluster_Zoom)
           
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recounts the outlets against whatever bounds the user has typed into the range text boxes,
    ''' without querying the data again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
          
            Dim my_var As String
            Dim strFind As String = VariableSelected.ToString.ToLower()
            Dim lastIndex As Integer = strFind.LastIndexOf(" as ")
            If lastIndex <> -1 Then
                my_var = VariableSelected.ToString.Substring(0, lastIndex)
            Else
                my_var = VariableSelected.ToString
            End If

            strFind = fromWhere.ToLower
            Dim lastIndexInner As Integer = strFind.ToString.LastIndexOf("order by")
            Dim fromWhereLocal As String
            If lastIndexInner <> -1 Then
                fromWhereLocal = fromWhere.Substring(0, lastIndexInner)
            Else
                fromWhereLocal = fromWhere
            End If

            lastIndexInner = strFind.ToString.LastIndexOf(" where ")

            Dim j0 As Integer = 0
            Dim j1 As Integer = 0
            Dim j2 As Integer = 0
            Dim j3 As Integer = 0
            Dim j4 As Integer = 0
            Dim j5 As Integer = 0
            Dim VarNum As Single

            Dim param(24) As Object

            For i As Integer = 0 To Num_Outl - 1

                If Latitudes(i) <> 0 And Longitudes(i) <> 0 Then
                    param(0) = Latitudes(i)
                    param(1) = Longitudes(i)
                    param(2) = Label(i)
                    param(3) = HTML_LABEL(i)

                    ' Unlike run_default, an outlet with no value is placed at the current range 5
                    ' lower bound, which may have been edited.
                    If Label2(i) = "" Then
                        VarNum = txtMinRango5.Text
                    Else
                        VarNum = Label2(i)
                    End If

                    param(4) = 0

                    If VarNum > txtMinRango1.Text And VarNum <= txtMaxRango1.Text Then
                        param(4) = 1
                        j1 = j1 + 1
                    Else
                        If VarNum > txtMinRango2.Text And VarNum <= txtMaxRango2.Text Then
                            param(4) = 2
                            j2 = j2 + 1
                        Else
                            If VarNum > txtMinRango3.Text And VarNum <= txtMaxRango3.Text Then
                                param(4) = 3
                                j3 = j3 + 1
                            Else
                                If VarNum > txtMinRango4.Text And VarNum <= txtMaxRango4.Text Then
                                    param(4) = 4
                                    j4 = j4 + 1
                                Else
                                    If VarNum >= txtMinRango5.Text And VarNum <= txtMaxRango5.Text Then
                                        param(4) = 5
                                        j5 = j5 + 1
                                    Else
                                        j0 = j0 + 1
                                    End If
                                End If
                            End If
                        End If
                    End If

                    param(5) = "C:\\test\\101A.jpg"
                    param(6) = i
                    param(7) = OUTL_ID(i)
                    param(8) = TYPE_OF_BUSINESS(i)
                    param(9) = Label2(i)
                    param(10) = 2
                  
                End If

            Next

            ' The "outside every range" label and its description are shown only when some located
            ' outlet missed all five ranges.
            If j0 = 0 Then
                lblRange0.Visible = False
                lbldesc0.Visible = False
            Else
                lblRange0.Visible = True
                lbldesc0.Visible = True
            End If
            ' Percentages again use the total outlet count, including outlets skipped for missing
            ' coordinates.
            lblRange0.Text = j0.ToString & " (" & Math.Round(((j0 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange1.Text = j1.ToString & " (" & Math.Round(((j1 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange2.Text = j2.ToString & " (" & Math.Round(((j2 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange3.Text = j3.ToString & " (" & Math.Round(((j3 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange4.Text = j4.ToString & " (" & Math.Round(((j4 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            lblRange5.Text = j5.ToString & " (" & Math.Round(((j5 * 100) / Math.Max(Num_Outl, 1)), 0).ToString & "%)"
            Dim Paramsend(0) As Object
            Paramsend(0) = Convert.ToInt32(My.Settings.Setting_cluster_Zoom)
          
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
     
    End Sub

End Class
