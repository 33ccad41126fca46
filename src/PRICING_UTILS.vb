' Fills the PRICE_TACTICS table from tactic results in VVSR_TAC, driven by the tactic name stored
' in PRICE_ZONES_SETTINGS. Populate_Price_Tactics first checks for existing rows and deletes them
' only if the user answers Yes. It then finds every TACTIC whose description contains that name.
' For each one it inserts rows for Ref_Prod 1 and then Ref_Prod 2, updates the passed ToolStrip
' progress bar, and finally fills VOL_CHANGE from the SO column.
Imports System.Windows.Media.Media3D
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Module PRICING_UTILS


    Public Sub Populate_Price_Tactics(ByVal _myprgress As ToolStripProgressBar)
        Dim ConsQuery As String
        Dim Query_get_SO As String
        Dim DT_GETSO As DataTable
        Dim LastRec, NewRec As Integer

        ' Answering No keeps the existing rows and leaves the routine without inserting new
        ' rows on top of them.
        If BD.QueryView("Select Count(SO_ID) From PRICE_TACTICS").Rows(0).Item(0) > 0 Then
            Dim myresp As MsgBoxResult
            myresp = MsgBox("You want to re-repopulate the PZ Price Tactic file? Looks like this has already been done.", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, " DELETE ")

            If myresp = MsgBoxResult.Yes Then
                Dim DT_delete = BD.QueryDelete("Delete From PRICE_TACTICS")
            Else
                Exit Sub
            End If
        Else

        End If
        Query_get_SO = BD.QueryView("Select * From PRICE_ZONES_SETTINGS;").Rows(0).Item("MASS_TACTIC_NAME")
        ' Backslashes and single quotes are doubled so the name can sit inside the LIKE literals
        ' below. For example, a name a'b becomes a''b.
        Query_get_SO = Query_get_SO.Replace("\", "\\").Replace("'", "''")

        ' The match is a substring match on the description, so one setting can select several
        ' tactics, and each one gets a loop pass.
        ConsQuery = "Select TACTIC_ID  From TACTIC  Where TACTIC_DESC Like '%" & Query_get_SO & "%';"
        DT_GETSO = BD.queryDataTable(ConsQuery)

        ' With no matching tactic, nothing is inserted. If the user answered Yes above, the table
        ' has already been emptied by this point.
        If DT_GETSO.Rows.Count = 0 Then
            MsgBox("Process aborted by user." & vbNewLine & " Tactic with the string " & BD.QueryView("Select * From PRICE_ZONES_SETTINGS;").Rows(0).Item("MASS_TACTIC_NAME") & " have not been run..." & vbNewLine & "Review parameters or tactics have not been generated")
        Else
            With _myprgress
                .Visible = True
                .Value = 0
                ' The bar's Value is later set to the loop index, which runs from 0 to Count-1, so
                ' it stays below this Maximum.
                .Maximum = DT_GETSO.Rows.Count + 1
            End With
            LastRec = 0

            For i = 0 To DT_GETSO.Rows.Count - 1
                LastRec = DT_GETSO.Rows(i).Item(0) ' Esta en el id del elemento buscado en el número sea el item buscado, en0 0 es el primer index del Id del Nombre de SO
                ' Finds the outlet behind this tactic's type-1, Ref_Prod 1 result. Only the first
                ' returned row is used by the inserts below.
                Dim DT_TOLOOKFOR = BD.QueryView("Select VVSR_TAC.OUTL_ID  From VVSR_TAC Inner Join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " & " Where (Ref_Prod=1 ) " & " and Tac_Type=1 And VVSR_TAC.TACTIC_ID=" & LastRec)
                If DT_TOLOOKFOR.Rows.Count > 0 Then
                    ' Adds up to 15 rows for that outlet whose diff is below -100, most negative
                    ' first, storing -diff as TAC_RES. A diff of -250 is stored as 250. CO_ID is
                    ' the outlet of the same tactic whose diff is positive.
                    ConsQuery = "Insert Into PRICE_TACTICS (SO_ID, SO, TAC_RES, REF_PROD, CO_ID) " & _
                       "Select OUTL_ID, tac_type, " & _
                       " -diff, Ref_PROD, (Select OUTL_ID  " & _
                       " From VVSR_TAC As O1 " & _
                       " Where  O1.TAC_TYPE = 1  " & _
                       " And O1.Ref_prod=1  " & _
                       " And diff>0" & _
                       " And O1.TACTIC_ID=VVSR_TAC.TACTIC_ID) As Afectador " & _
                       " From VVSR_TAC Inner Join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " & _
                       " And TACTIC.TACTIC_DESC LIKE '%" & Query_get_SO & "%'  " & _
                       " Where OUTL_ID =" & DT_TOLOOKFOR.Rows(0).Item(0) & _
                       " And Ref_PROD=1 and diff<-100 " & _
                       " order by diff " & _
                       " LIMIT 15 "
                    BD.QueryInsert(ConsQuery)
                    ' Adds the outlet's own positive-diff rows from tactics described with "Price
                    ' -3". TAC_RES keeps the sign of diff, and CO_ID repeats the outlet itself.
                    ConsQuery = "Insert Into PRICE_TACTICS (SO_ID, SO, TAC_RES, REF_PROD, CO_ID) " & _
                       "Select OUTL_ID, tac_type, diff, Ref_PROD , OUTL_ID" & _
                       " From VVSR_TAC Inner Join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " & _
                        " And TACTIC.TACTIC_DESC LIKE '%Price -3%'  " & _
                       " Where (OUTL_ID=" & DT_TOLOOKFOR.Rows(0).Item(0) & " )  And Diff>0 " & _
                       " And Ref_PROD=1  "
                    BD.QueryInsert(ConsQuery)
                Else
                End If
                ' The same lookup and the same pair of inserts are repeated for Ref_Prod 2.
                DT_TOLOOKFOR = BD.QueryView("Select VVSR_TAC.OUTL_ID  From VVSR_TAC Inner Join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " & " Where (Ref_Prod=2 ) " & " and Tac_Type=1 And VVSR_TAC.TACTIC_ID=" & LastRec)
                If DT_TOLOOKFOR.Rows.Count > 0 Then
                    ConsQuery = "Insert Into PRICE_TACTICS (SO_ID, SO, TAC_RES, REF_PROD, CO_ID) " & _
                          "Select OUTL_ID, tac_type, " & _
                          " -diff, Ref_PROD, (Select OUTL_ID  " & _
                          " From VVSR_TAC As O1 " & _
                          " Where  O1.TAC_TYPE = 1  " & _
                          " And O1.Ref_prod=2  " & _
                          " And diff>0" & _
                          " And O1.TACTIC_ID=VVSR_TAC.TACTIC_ID) As Afectador " & _
                          " From VVSR_TAC Inner Join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " & _
                          " And TACTIC.TACTIC_DESC LIKE '%" & Query_get_SO & "%'  " & _
                          " Where OUTL_ID =" & DT_TOLOOKFOR.Rows(0).Item(0) & _
                          " And Ref_PROD=2 and diff<-100 " & _
                          " order by diff " & _
                          " LIMIT 15 "
                    BD.QueryInsert(ConsQuery)
                    ConsQuery = "Insert Into PRICE_TACTICS (SO_ID, SO, TAC_RES, REF_PROD, CO_ID) " & _
                           "Select OUTL_ID, tac_type, diff, Ref_PROD , OUTL_ID" & _
                           " From VVSR_TAC Inner Join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " & _
                            " And TACTIC.TACTIC_DESC LIKE '%Price -3%'  " & _
                           " Where (OUTL_ID=" & DT_TOLOOKFOR.Rows(0).Item(0) & " )  And Diff>0 " & _
                           " And Ref_PROD=2  "
                    BD.QueryInsert(ConsQuery)

                Else
                End If
                _myprgress.Value = i
                ' Lets the form repaint the progress bar and handle input while the loop runs on
                ' the UI thread.
                System.Windows.Forms.Application.DoEvents()
            Next

            ' SO holds the copied tac_type. Rows with SO=1 get the fixed marker 999999, while rows
            ' with SO=0 take their TAC_RES value as VOL_CHANGE.
            Dim DT_delete = BD.QueryUpdate("Update PRICE_TACTICS SET VOL_CHANGE=999999 where SO=1")
            DT_delete = BD.QueryUpdate("Update PRICE_TACTICS SET VOL_CHANGE=TAC_RES where SO=0")
            _myprgress.Visible = False
        End If
    End Sub
End Module
