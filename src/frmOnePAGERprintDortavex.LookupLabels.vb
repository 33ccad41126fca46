' Supplies the form with the display labels for coded site-survey fields, chosen by the current
' Language and the field name passed in. DLookup_Array is the only member here and reads the
' shared Language and Version1 values. It builds fresh string arrays on each call and returns one
' of them. A label's position in the array is what links it to a code, so index 0 is the first
' choice, and in most lists that is a "none" placeholder. Field names or languages with no
' matching case get the five-entry default array.
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms
Imports Syncfusion.WinForms.ListView
Imports ZALLALIA.General_Module
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Data.Odbc
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports GMap.NET.WindowsForms
Imports ZedGraph
Imports System.Drawing.Printing
Imports Catfood.Shapefile
Imports StreetView
Imports Syncfusion.Windows.Forms.PdfViewer
Imports System.Windows.Forms.DataVisualization.Charting
Imports Syncfusion.WinForms.PdfViewer
Imports Syncfusion.DocIO.DLS
Imports ZALLALIA.frmSCM

Partial Public Class frmOnePAGERprintDortavex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the label array for the field named in Nombre_Array, using the Language value to
    ''' pick the wording. A caller reads a label by position, so for DSL_ACCESS_RATE in English,
    ''' index 4 gives "&gt; Avg". The result is typed as Array, so callers index it as a general
    ''' array.
    ''' </summary>
    Public Function DLookup_Array(Nombre_Array As String) As Array

        ' This default is returned for an unknown field name, a field a language does not handle,
        ' or a Language other than English, Spanish or Portuguese. It has four empty entries, with
        ' "Mall" at index 4.
        Dim Lista_Campo As Array = {"", "", "", "", "Mall"}
        Dim Lista_Print_Rate As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
        ' Language is matched against three exact strings. Any other value skips every branch, and
        ' the call returns the default array.
        Select Case Language
            Case "English"
                ' The English branch has no case for CNG_ACCESS_RATE, GNV_Accesibilidad,
                ' SITE_LOCATION, APPEARANCE_RATING, ACCESSIBILITY_RATING or Disposicion_Islas_GNV.
                ' Those names get the default array in English.
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        Dim LL As String() = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                        Dim LL1 As String() = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const."}
                        Lista_Campo = LL1
                    Case "DSL_ACCESS_RATE"
                        ' Each English rating list has six entries from "None" to "Superior".
                        ' Index 3 is "Avg", so a mid-scale code of 3 shows as average.
                        Dim LL As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        Lista_Campo = LL
                    Case "VISIBILITY_RATING"
                        Dim LL As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        Lista_Campo = LL
                    Case "CST_PED_RATE"
                        Dim LL As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        Lista_Campo = LL
                    Case "HYPERMARKET_TYPE"
                        Dim LL As String() = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                        Lista_Campo = LL
                    Case "TYPE_LOCATION"
                        Dim LL As String() = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                        Lista_Campo = LL
                        Dim LL1 As String() = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const."}
                    Case "CST_INSIDE_APPEARANCE"
                        Dim LL As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        Lista_Campo = LL

                    ' Both barrier fields share one three-entry list, so index 1 means "Total" for
                    ' either address.
                    Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                        Dim LL1 As String() = {"None", "Total", "Partial"}
                        Lista_Campo = LL1
                    Case "NEAR_FAR_CORNER"
                        Dim LL2 As String() = {"None", "NEAR", "FAR"}
                        Lista_Campo = LL2
                    Case "FORECOURT_LAYOUT"
                        Dim LL3 As String() = {"None", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                        Lista_Campo = LL3
                    Case "PAYMENT_LOCATION"
                        Dim LL4 As String() = {"None", "Pump Island", "Sales Office"}
                        Lista_Campo = LL4
                    ' Lot frontage and lot depth share the same bands. For example, index 2 gives
                    ' "21-30M" and index 6 gives "More than 100M".
                    Case "LOTFRONT", "LOTDEPTH"
                        Dim LL5 As String() = {"None", "20M or Less", "21-30M", "31-40M", "41-60M", "61-100M", "More than 100M"}
                        Lista_Campo = LL5
                    Case "CST_SELLING_AREA"
                        Dim LL6 As String() = {"None", "Less than 40", "40-80", "81-120M", "121-160", "More than 160"}
                        Lista_Campo = LL6
                    Case "CST_STORE_TYPE"
                        Dim LL7 As String() = {"None", "C. Store", "Snack Shop", "Stand-Alone"}
                        Lista_Campo = LL7
                    Case "CST_GONDOLAS_SIZE"
                        Dim LL8 As String() = {"None", "Small", "Medium", "Large"}
                        Lista_Campo = LL8
                    Case "WSH_FAC_TYPE"
                        Dim LL9 As String() = {"None", "Manual", "Automatic"}
                        Lista_Campo = LL9
                End Select
            Case "Spanish"
                ' Every Spanish rating case below returns this list, because the default wording
                ' is replaced before the field is matched. That list is "N/A" through "Superior",
                ' with "Promedio" at index 3.
                Lista_Print_Rate = New String() {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        Dim LL As String() = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}
                        Dim LL1 As String() = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                        ' When Version1 is above 1, the seven-entry list starting "N/A" is used.
                        ' Otherwise the six-entry list starting "CODO" is used. The same code then
                        ' gives different labels: index 1 shows "OPT" in the first case and "COCO"
                        ' in the second, because the second list has no placeholder at index 0.
                        If Version1 > 1 Then LL = LL Else LL = LL1
                        Lista_Campo = LL
                    Case "DSL_ACCESS_RATE"
                        ' The six-slot array sized here is replaced by the next assignment. The
                        ' field therefore returns Lista_Print_Rate itself, and its length is
                        ' whatever that list holds.
                        Dim LL(5) As String
                        LL = Lista_Print_Rate
                        Lista_Campo = LL
                    Case "CNG_ACCESS_RATE"
                        Dim LL(5) As String
                        LL = Lista_Print_Rate
                        Lista_Campo = LL
                    Case "GNV_Accesibilidad"
                        Dim LL(5) As String
                        LL = Lista_Print_Rate
                        Lista_Campo = LL
                    Case "VISIBILITY_RATING"
                        Dim LL(5) As String
                        LL = Lista_Print_Rate
                        Lista_Campo = LL
                    Case "CST_PED_RATE"
                        Dim LL(5) As String
                        LL = Lista_Print_Rate
                        Lista_Campo = LL
                    Case "TYPE_LOCATION"
                        ' In Spanish, TYPE_LOCATION returns area types from "Centro" to
                        ' "Carretera". The English TYPE_LOCATION case returns position words such
                        ' as "Corner" instead.
                        Dim LL As String() = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                        Lista_Campo = LL
                    Case "HYPERMARKET_TYPE"
                        Dim LL As String() = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                        Lista_Campo = LL
                    Case "SITE_LOCATION"
                        ' Spanish SITE_LOCATION has seven entries, with the corner and
                        ' intersection words at indexes 1 to 4.
                        Dim LL As String() = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                        Lista_Campo = LL
                    Case "APPEARANCE_RATING"
                        Dim LL(5) As String
                        LL = Lista_Print_Rate
                        Lista_Campo = LL
                    Case "CST_INSIDE_APPEARANCE"
                        Dim LL(5) As String
                        LL = Lista_Print_Rate
                        Lista_Campo = LL
                    Case "ADDRESS1_BARRIER"
                        ' The Spanish barrier lists start with "Sin" rather than "N/A". Index 0
                        ' still stands for no barrier, matching the English "None" slot.
                        Dim LL As String() = {"Sin", "Total", "Parcial"}
                        Lista_Campo = LL
                    Case "ADDRESS2_BARRIER"
                        Dim LL As String() = {"Sin", "Total", "Parcial"}
                        Lista_Campo = LL
                    Case "NEAR_FAR_CORNER"
                        Dim LL As String() = {"N/A", "Cercana", "Lejana"}
                        Lista_Campo = LL
                    Case "FORECOURT_LAYOUT"
                        ' The Spanish forecourt layout has only four entries. Any code above 3
                        ' would fall outside this array when a caller indexes it.
                        Dim LL As String() = {"N/A", "Otro", "Four Square", "Peaje"}
                        LL = LL
                        Lista_Campo = LL
                    Case "Disposicion_Islas_GNV"
                        Dim LL1 As String() = {"N/A", "Otro", "Four Square", "Peaje"}
                        Dim LL As String() = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                        Dim AA As String()
                        ReDim AA(3)
                        ' Neither ReDim decides the result, because AA is then pointed at one of
                        ' the two literals. Version1 above 1 returns the four-entry list, where
                        ' index 3 is "Peaje". Otherwise the six-entry list is returned, where
                        ' index 3 is "SS SG".
                        If Version1 > 1 Then
                            AA = LL1
                        Else
                            ReDim AA(5)
                            AA = LL
                        End If
                        Lista_Campo = AA
                    Case "PAYMENT_LOCATION"
                        ' Index 0 of this list holds a single space, so the no-choice code
                        ' displays as blank text rather than a word.
                        Dim LL As String() = {" ", "Isla", "T-C", "Caseta"}
                        Lista_Campo = LL
                    ' The Spanish lot lists are separate only because their index 0 words differ:
                    ' "Nenhum" for frontage and "Ningun" for depth. Their bands from index 1 on
                    ' are the same.
                    Case "LOTFRONT"
                        Dim LL As String() = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                        Lista_Campo = LL
                    Case "LOTDEPTH"
                        Dim LL As String() = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                        Lista_Campo = LL
                    Case "ACCESSIBILITY_RATING"
                        ' This case returns the Spanish rating list directly, the same array the
                        ' other Spanish rating cases return for this call.
                        Lista_Campo = Lista_Print_Rate
                    Case "CST_SELLING_AREA"
                        Dim LL As String() = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                        Lista_Campo = LL
                    Case "CST_STORE_TYPE"
                        Dim LL As String() = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                        Lista_Campo = LL
                    Case "CST_GONDOLAS_SIZE"
                        Dim LL As String() = {"N/A", "Pequeña", "Mediana", "Grande"}
                        Lista_Campo = LL
                    Case "WSH_FAC_TYPE"
                        Dim LL As String() = {" ", "Manual", "Automatico"}
                        Lista_Campo = LL


                End Select
            Case "Portuguese"
                ' The Portuguese branch builds all fourteen arrays before matching the field name.
                ' Each case then only chooses one of them, and several names share the same array.
                Dim LL As String() = {" ", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                Dim LL1 As String() = {" ", "Grande", "Pequeno", "Atacadista", "Especialista", "Outro"}
                Dim LL2 As String() = {" ", "Mitad de Cuadra", "Esquina", "Interseccion-T", "Esq. con 1 Acceso", "Lejos de Calle", "Especifique"}
                Dim LL3 As String() = {"Nenhum", "Arrendatario", "Compania", "Distribuidor", "Outro", "Fechado", "Em Const."}
                Dim LL4 As String() = {"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}
                Dim LL5 As String() = {"Sem", "Total", "Parcial"}
                Dim LL6 As String() = {" ", "NEAR", "FAR"}
                Dim LL7 As String() = {" ", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                Dim LL8 As String() = {" ", "Ilha de Bombas", "Loja"}
                Dim LL9 As String() = {"Nenhum", "20M o Menos", "21-30M", "31-40M", "41-60M", "61-100M", "Mas de 100M"}
                Dim LL10 As String() = {" ", "Menos de 40", "40-80", "81-120M", "121-160", "Mais que 160"}
                Dim LL11 As String() = {" ", "Loja Conv.", "Snack Shop", "Stand-Alone"}
                Dim LL12 As String() = {" ", "Pequeno", "Medio", "Grande"}
                Dim LL13 As String() = {"Nenhum", "Manual", "Automatica"}
                Select Case Nombre_Array
                    Case "TYPE_LOCATION"
                        Lista_Campo = LL
                    Case "HYPERMARKET_TYPE"
                        Lista_Campo = LL1
                    Case "SITE_LOCATION"
                        Lista_Campo = LL2
                    Case "TYPE_OF_OPERATION"
                        Lista_Campo = LL3
                    ' All eight rating field names map to LL4. In Portuguese, index 3 of any of
                    ' them reads "Media".
                    Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "VISIBILITY_RATING", "CST_PED_RATE", "APPEARANCE_RATING", "CST_INSIDE_APPEARANCE", "ACCESSIBILITY_RATING"
                        Lista_Campo = LL4
                    ' The barrier lists begin with "Sem", so index 0 means no barrier in
                    ' Portuguese as in the other languages.
                    Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                        Lista_Campo = LL5
                    Case "NEAR_FAR_CORNER"
                        Lista_Campo = LL6
                    Case "FORECOURT_LAYOUT"
                        Lista_Campo = LL7
                    Case "PAYMENT_LOCATION"
                        Lista_Campo = LL8
                    ' Frontage and depth share the same Portuguese bands, from "Nenhum" at index 0
                    ' to "Mas de 100M" at index 6.
                    Case "LOTFRONT", "LOTDEPTH"
                        Lista_Campo = LL9
                    Case "CST_SELLING_AREA"
                        Lista_Campo = LL10
                    Case "CST_STORE_TYPE"
                        Lista_Campo = LL11
                    Case "CST_GONDOLAS_SIZE"
                        Lista_Campo = LL12
                    Case "WSH_FAC_TYPE"
                        Lista_Campo = LL13
                End Select
        End Select
        ' Whatever the last matching case assigned is returned. If no case matched, the default
        ' five-entry array is returned.
        Return Lista_Campo
    End Function


End Class
