Imports System.IO
Imports System.Net
Imports System.Text

Module Production_Routines

    ''' <summary>
    ''' True only for HTTP 200 to a HEAD request. A WebException such as a 404, a timeout or an
    ''' unreachable host gives False. Other exceptions, for example UriFormatException from Create,
    ''' reach the caller.
    ''' </summary>
    Function ExistWebPic(dir As String) As Boolean
        Try
            Dim webReq As WebRequest = WebRequest.Create(dir)
            webReq.Method = "HEAD"

            'This may change everything 
            'From: MSDN @ http://msdn.microsoft.com/en-us/library/system.net.httpwebresponse.aspx 
            'Note that the response object of HttpWebRequest should be in a use statement as in 
            'the following example, otherwise, any repeated calls to the server using the same service point go out 
            ' on new TCP connections.
            webReq.Credentials = CredentialCache.DefaultCredentials

            ' Using disposes the response so its connection is released before the next outlet is
            ' checked.
            Using webRes As WebResponse = webReq.GetResponse()
                ' A file: address (a local photo folder) answers with a FileWebResponse, which has no status: the file is there.
                If TypeOf webRes IsNot HttpWebResponse OrElse DirectCast(webRes, HttpWebResponse).StatusCode = HttpStatusCode.OK Then
                    Return True
                Else
                    Return False
                End If
            End Using

        Catch ex As WebException
            Return False
        End Try
    End Function

    Public Sub Check_Web_Items(ByVal myTS_PROGRESS As ToolStripProgressBar)
        Dim requestDR As DataRow

        Dim Request_Ra As New DataTable
        Cursor.Current = Cursors.WaitCursor

        ' FileMode.Create overwrites an earlier export of the same name. The folder setting is
        ' concatenated directly, so it must end with a path separator.
        Dim csvFile As New System.IO.FileStream(My.Settings.SettingPermissFolder & "Missing Photos " & Utilities.Market_Name & ".csv", System.IO.FileMode.Create, System.IO.FileAccess.Write)
        Dim streamwriter = New System.IO.StreamWriter(csvFile, System.Text.Encoding.UTF8)
        Try
        Request_Ra = BD.queryDataTable("Select OUTL.*,LK1.Spanish as TipoOper, LK.Spanish as JefeZona from " & _
                                       "(OUTL left join LK on LK.BASE_CODE=OUTL.JEFE_ZONA_ID and LK.LK_GRP_NAME like 'JEFE_ZONA')  left join LK as LK1 on LK1.BASE_CODE=OUTL.TYPE_OF_OPERATION and LK1.LK_GRP_NAME like 'TYPE_OF_OPERATION' order by OUTL_ID")
        ' The header has 15 columns, and each row must add fields in this same order.
        streamwriter.WriteLine("ID,	Marca,	Nombre,	Zona,	Bombas Gas,	Mangueras,	Ofrece Gasolina,	Gas Vol,	JefeZona,	Address,	Municipio,	Tipo Operacion,	Foto,	Encuesta,	Comentarios")
        With myTS_PROGRESS
            .Minimum = 0
            ' Value goes from 0 to Count - 1. Math.Max keeps Maximum at 0 for an empty table.
            .Maximum = Math.Max(Request_Ra.Rows.Count - 1, 0)
            .Visible = True
        End With
        Dim PHOTO_DIR As String
        If My.Settings.LOCAL_PHOTOS_DIR.ToString <> "" Then
            PHOTO_DIR = My.Settings.LOCAL_PHOTOS_DIR.ToString
        Else
            PHOTO_DIR = Utilities.Photos_Dir
        End If
        If Request_Ra.Rows.Count > 0 Then ' Si hubiera algún elemento en la carpeta del Market construiría un DT con los registros asociados a la operación de SO
            For I = 0 To Request_Ra.Rows.Count - 1 ' 
                myTS_PROGRESS.Value = I
                requestDR = Request_Ra.Rows(I)
                Dim L As String = ""
                L = requestDR("OUTL_ID").ToString
                L = L & ",	 " & requestDR("P1_BR_NAME").ToString

                L = L & ",	 " & requestDR("OUTL_NAME").ToString.Replace(",", "-")
                L = L & ",	 " & requestDR("zona_ID").ToString
                L = L & ",	 " & NZ(requestDR("GAS_ATTD_PUMPS"), 0).ToString

                L = L & ",	 " & NZ(requestDR("GAS_ATTD_NOZZLES"), 0).ToString
                L = L & ",	 " & NZ(requestDR("p1_offr_ans"), 0)
                L = L & ",	 " & NZ(requestDR("P1_VOL"), 0)
                L = L & ",	 " & NZ(requestDR("JefeZona"), 0)
                ' Fields are not quoted, so commas in the address become hyphens to keep the
                ' columns aligned.
                L = L & ",	 " & NZ(requestDR("Address").ToString.Replace(",", "-"), 0)

                L = L & ",	 " & NZ(requestDR("Municipio").ToString, 0)
                L = L & ",	 " & NZ(requestDR("TipoOper"), 0)
                If PHOTO_DIR.ToUpper.StartsWith("HTTP") Then
                    ' The photo is <OUTL_ID>A.JPG and the form is <OUTL_ID>L.JPG, so outlet 125 is
                    ' checked as 125A.JPG and 125L.JPG.
                    If ExistWebPic(PHOTO_DIR & "\" & requestDR("OUTL_ID").ToString & "A.JPG") = False Then
                        L = L & ",	 sin fotos"
                    Else
                        L = L & ", Con	 "
                    End If
                    If ExistWebPic(PHOTO_DIR & "\" & requestDR("OUTL_ID").ToString & "L.JPG") = False Then
                        L = L & ",	 sin Formulario"
                    Else
                        L = L & ", con	 "
                    End If
                    ' Removing CR and LF keeps a multi-line comment in one CSV row.
                    L = L & ",	 " & requestDR("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "").Replace(",", "-")
                    streamwriter.WriteLine(L)
                Else
                    If File.Exists(Path.Combine(PHOTO_DIR, requestDR("OUTL_ID").ToString & "A.JPG")) = False Then
                        L = L & ",	 sin"
                    Else
                        L = L & ",	 con"
                    End If
                    If File.Exists(Path.Combine(PHOTO_DIR, requestDR("OUTL_ID").ToString & "L.JPG")) = False Then
                        L = L & ",	 sin"
                    Else
                        L = L & ",	 con"
                    End If
                    L = L & ",	 " & requestDR("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "").Replace(",", "-")
                    streamwriter.WriteLine(L)
                End If

            Next
        End If
        Finally
        ' Close flushes the writer and the file, and it must run before Process.Start opens the
        ' CSV.
        streamwriter.Close()
        End Try
        myTS_PROGRESS.Value = 0
        System.Diagnostics.Process.Start(My.Settings.SettingPermissFolder & "Missing Photos " & Utilities.Market_Name & ".csv")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs one INSERT per distinct DMD_ID. It returns True whatever the inserts report.
    ''' </summary>
    Public Function Save_BCGPOLY_MYSQL()
        Dim ConsQuery As String
        Dim DT_POLY_AREAS As DataTable
        Dim NREstados As Integer
        DT_POLY_AREAS = BD.queryDataTable("Select Distinct DMD_ID   From areaspoligonos2;")

        For i = 0 To DT_POLY_AREAS.Rows.Count - 1
            ' Without raising group_concat_max_len, the 1024-byte default would cut the point list
            ' and give invalid polygon text. GROUP_CONCAT joins pairs with commas, giving "lat
            ' lon,lat lon" in the order of the points' ID. ST_PolygonFromText needs a closed ring,
            ' so the stored points must end with the first point repeated.
            ConsQuery = " SET group_concat_max_len=4294967295;" & _
        "INSERT INTO DORVANEX_POLY (ID, NAme, P_Type, Area) " & _
            " Select ID,DMD_ID,1, " & _
            " ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY ID) ,'))' )) " & _
            " From(areaspoligonos2) " & _
            " Where(DMD_ID = " & DT_POLY_AREAS.Rows(i).Item(0) & ") " & _
            " Group by  areaspoligonos2.DMD_ID;"

            Dim DT_INSERT As Boolean = BD.QueryInsert(ConsQuery)
        Next

        Return True
    End Function

End Module
