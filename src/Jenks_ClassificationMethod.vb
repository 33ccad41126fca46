''' <summary>
''' Finds class starts by keeping the largest gaps between consecutive values of a column sorted
''' ascending.
''' </summary>
Public Module Jenks_ClassificationMethod

    Public Const moRawGaps As Integer = 0
    Public Const moRatioGaps As Integer = 1
    Public Const moJenks As Integer = 2

    ''' <summary>
    ''' gapConstant picks raw gaps (moRawGaps) or the gap divided by the current value
    ''' (moRatioGaps); moJenks only shows a message and exits. Only rows with Ref_Prod 1, TACTIC_ID
    ''' 0 and Calc_Vol above 0 are read.
    ''' </summary>
    Public Sub CreateNatBreaks(ByVal gapConstant As Integer, ByVal Field_Name As String)

        Dim iClasses As Integer = 6

        Dim lastValue As Double 'last data value assigned to an array element 
        'iterates through the main data array
        Dim j As Integer
        'iterates through the arrays in the info array
        Dim k As Integer

        Dim bkType As Double
        Dim thisValue As Double
        Dim barGap As Double
        ' The bound is iClasses - 2, so aBreaks, aClasses and classStart each hold five entries:
        ' the five largest gaps and the values that end them.
        Dim aBreaks(iClasses - 2) As Double 'Array To hold the class breaks
        Dim aClasses(iClasses - 2) As Double
        'this value is incremented with each Index value that has no data.
        Dim passer As Integer
        Dim plator As Integer
        Dim upper As Integer
        Dim classStart(UBound(aClasses)) As Double

        Dim DT As DataTable = BD.queryDataTable("SELECT * FROM  VVSR_TAC Where Calc_Vol>0 And Ref_Prod=1 and TACTIC_ID=0 ORDER BY `" & Field_Name.Replace("`", "``") & "`")

        Dim minVal As Double
        'arbitraty maximum limit beyond which most files require the program to stop
        minVal = 999999999
        Dim upperBound As Integer

        'initialize  the array that will hold the classes to -1
        upperBound = UBound(aBreaks)
        ' -1 lets any gap of 0 or more, including the 0 from the first row, fill an empty slot.
        For j = 0 To upperBound
            aBreaks(j) = -1
        Next j

        If DT.Rows.Count = 0 Then Exit Sub

        'Retrieve the first  value in the sorted Data Table
        lastValue = CDbl(DT.Rows(0).Item(Field_Name))
        'retrieve the previus value
        thisValue = CDbl(DT.Rows(0).Item(Field_Name))

        'Cery important - the first interation of the loop sets the minimum Value
        For j = 0 To DT.Rows.Count - 1
            thisValue = CDbl(DT.Rows(j).Item(Field_Name))
            ' Save the minimum value for later
            If thisValue < minVal Then minVal = thisValue
            'note that this assigns the gap between the current and last value
            barGap = thisValue - lastValue
            ' note that the first interation of this switch assigns a value of zero to barGap
            'note also the barGap and the gaps array is the same ting, except that barGap is only representitive
            'of the current gap, while the gaps array will hold the largest gap for each numClass index
            Select Case gapConstant
                Case Jenks_ClassificationMethod.moRawGaps
                    'Raw gaps
                    bkType = barGap
                Case Jenks_ClassificationMethod.moRatioGaps
                    'Ratio gaps
                    bkType = barGap / thisValue
                Case Jenks_ClassificationMethod.moJenks
                    'Jenks & McCaskill
                    MsgBox("Jenks not yet supported.")
                    Exit Sub
            End Select


            'Saving largest values into gap Array
            'setup to replace each of the numClass by inserting value in sorted order
            upperBound = UBound(aBreaks)
            ' Keeps aBreaks in descending order: a larger gap goes in at k, smaller ones shift
            ' down and the smallest drops off. An equal gap never displaces an earlier one.
            For k = 0 To upperBound
                If bkType > aBreaks(k) Then
                    plator = UBound(aBreaks)
                    upper = k + 1
                    For passer = plator To upper Step -1
                        aBreaks(passer) = aBreaks(passer - 1)
                        aClasses(passer) = aClasses(passer - 1)
                    Next

                    aBreaks(k) = bkType
                    ' After the Step -1 loop passer equals k, even when the loop body never ran,
                    ' so the value is stored at the same index as its gap.
                    aClasses(passer) = thisValue
                    Exit For
                End If
            Next
            lastValue = thisValue
        Next

        'Class start array stores the start values for each class
        'based on array of class breaks
        Dim tClasses As Integer = UBound(aClasses) + 1

        ' Sorts the kept values ascending by taking the smallest value above the previous start.
        ' Example: 10, 12, 30, 31, 80, 81, 82 give gaps 0, 2, 18, 1, 50, 1, 1; the kept values are
        ' 80, 30, 12, 31, 81, so classStart is 12, 30, 31, 80, 81.
        classStart(0) = aClasses(0)
        upperBound = UBound(aClasses)
        For j = 0 To upperBound
            If aClasses(j) < classStart(0) Then
                classStart(0) = aClasses(j)
            End If
        Next

        For k = 1 To tClasses - 1
            ' A start with no larger distinct value left keeps 999999999. With fewer than five
            ' rows the unused aClasses entries stay 0.
            classStart(k) = 999999999
            For j = 0 To UBound(aClasses)
                If aClasses(j) < classStart(k) Then
                    If aClasses(j) > classStart(k - 1) Then
                        classStart(k) = aClasses(j)
                    End If
                End If
            Next
        Next

        'Display the results
        MsgBox(classStart(0) & " -- " & classStart(1) & " -- " & classStart(2) & " -- " & classStart(3) & " -- " & classStart(4))
    End Sub
End Module
